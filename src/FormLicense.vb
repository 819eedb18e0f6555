' Shows a license text loaded from an RTF file and allows acceptance only after the text box has
' been scrolled. The two flags are shared state: VScroll sets FullRead, the accept click checks it
' before recording acceptance and closing, and FormClosing ends the application unless LicAccepted
' was set first. Declining, a failed load, or closing without acceptance each end the process with
' the End statement.
Imports System.Runtime.InteropServices
Imports CMAoD_CLSE

Public Class FormLicense

    ''' <summary>
    ''' Must be True before Me.Close runs, because FormClosing ends the application whenever it is
    ''' still False.
    ''' </summary>
    Dim LicAccepted As Boolean = False
    ''' <summary>
    ''' Set only by the VScroll handler, and nothing here resets it.
    ''' </summary>
    Dim FullRead As Boolean = False

    'Click-based EULA Request
    Private Sub rbIAccept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIAccept.Click
        Try
            ' Before any scroll, a click only shows the hint and unchecks the button, so no
            ' acceptance is recorded.
            If FullRead = True Then
                If rbIAccept.Checked = True Then
                    Dim cINI As New CMAoD_CLSE.clsINI
                    ' The path is built from the application folder, so main.ini must sit under
                    ' PreRequisites\PDB beside the executable.
                    cINI.Pfad = My.Application.Info.DirectoryPath & "\PreRequisites\PDB\main.ini"
                    cINI.WertSchreiben("LIC", "Accepted", CStr(1))
                    ' Set before Close so the FormClosing handler sees acceptance and lets the
                    ' form close instead of ending the process.
                    LicAccepted = True
                    Me.Close()
                End If
            Else
                MessageBox.Show("Sie müssen erst den Lizenvertrag lesen. " & vbNewLine & vbNewLine & "Bitte scrollen Sie bis zum Ende des Textes und " & vbNewLine & _
                                "klicken Sie - wenn Sie dem Lizenzvertrag zustimmen - auf " & vbNewLine & vbNewLine & """I accept / Ich stimme zu""", _
                                "Lesen Sie bitte den Lizenvertrag!", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Information)
                ' Clears the button so a later click, after scrolling, goes through the check
                ' again.
                rbIAccept.Checked = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on CheckedChanged, so any change to this button shows the warning and then ends the
    ''' process via End.
    ''' </summary>
    Private Sub rbIDontAccept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIDontAccept.CheckedChanged
        Try
            MessageBox.Show("Wenn Sie den Lizenzbestimmungen nicht zustimmen, können Sie die die Software nicht verwenden!", _
                            "Lizenzbestimmzngen", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            LicAccepted = False
            End
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FormLicense_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Covers the title-bar close as well as any Close call made before acceptance.
        If LicAccepted = False Then
            MessageBox.Show("Wenn Sie den Lizenzbestimmungen nicht zustimmen, können Sie die die Software nicht verwenden!", _
                            "Lizenzbestimmungen", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            End
        End If
    End Sub

    Private Sub FormLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Any failure to load the file goes to the catch, which ends the application.
            RichTextBox1.LoadFile(My.Application.Info.DirectoryPath & "\PreRequisites\EULA\rbcEULA.rtf")
        Catch ex As Exception
            MessageBox.Show("Die Lizenzdatei wurde nicht gefunden oder manipuliert. " & vbNewLine & "Die Anwendung wird nun beendet!", _
                            "Lizenzbestimmzngen", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            LicAccepted = False
            End
        End Try
    End Sub

    Private Sub RichTextBox1_VScroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.VScroll
        Try
            ' Any vertical scroll event counts, whatever the scroll position.
            FullRead = True
        Catch ex As Exception
        End Try
    End Sub

End Class
