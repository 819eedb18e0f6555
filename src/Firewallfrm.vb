''' <summary>
''' Dialog whose OK handler writes flags under two HKEY_LOCAL_MACHINE keys, along with the running
''' executable's path, and then closes the form. When RBBMitFirewal is checked, ApplianceUsed,
''' ApplianceSet and SMPT are all set to 1. Otherwise ApplianceUsed and SMPT get 0, ApplianceSet
''' still gets 1, and the EML text is stored as well. Cancel only sets the Cancel result and closes;
''' the link label opens a web page.
''' </summary>
Public Class Firewallfrm


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' The result is set before any registry write, so the caller sees OK even when a write
        ' throws and is swallowed below.
        DialogResult = Windows.Forms.DialogResult.OK

        ' Stays empty if the path lookup fails, and ProgEx is then written as an empty string.
        Dim sPROGpath As String = String.Empty
        Try
            sPROGpath = System.Windows.Forms.Application.ExecutablePath
        Catch ex As Exception

        End Try

        Try

            If RBBMitFirewal.Checked = True Then


                Dim iFWOn As Integer
                iFWOn = 1
                ' With no value kind given, SetValue stores this Integer as a DWord.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO IT-Solutions\COEML", "ApplianceUsed", iFWOn)
                'ApplianceUsed


                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO IT-Solutions\COEML", "ApplianceSet", iFWOn)
                'Appliance SET

                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\OBSATIA\CMAOD08\R", "SMPT", iFWOn, Microsoft.Win32.RegistryValueKind.DWord)


                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\OBSATIA\CMAOD08\R", "ProgEx", sPROGpath, Microsoft.Win32.RegistryValueKind.String)

            Else

                Dim sEML As String = String.Empty

                ' A blank box is stored as the placeholder n.a., so EML is never written empty.
                If txtEML.Text <> "" Then
                    sEML = txtEML.Text
                Else
                    sEML = "n.a."
                End If


                Dim iFWOff As Integer
                iFWOff = 0

                Dim iFWOn As Integer
                iFWOn = 1

                'ApplianceUSED
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO IT-Solutions\COEML", "ApplianceUsed", iFWOff, Microsoft.Win32.RegistryValueKind.DWord)
                'ApplianceSET
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO IT-Solutions\COEML", "ApplianceSet", iFWOn)

                'EML
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO IT-Solutions\COEML", "EML", sEML, Microsoft.Win32.RegistryValueKind.String)

                ' SMPT follows ApplianceUsed in both branches, 1 with the appliance and 0 without.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\OBSATIA\CMAOD08\R", "SMPT", iFWOff, Microsoft.Win32.RegistryValueKind.DWord)

                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\OBSATIA\CMAOD08\R", "ProgEx", sPROGpath, Microsoft.Win32.RegistryValueKind.String)

            End If

        Catch ex As Exception

        Finally

            ' Runs whether or not a write failed; exceptions from the writes are discarded, so the
            ' dialog still closes.
            My.Computer.Registry.LocalMachine.Close()

        End Try

        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Try
            ' A launch failure is shown to the user in an error box rather than propagated.
            System.Diagnostics.Process.Start("http://www.activation.example/activate/data.htm")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
