Partial Public Class MainForm

    '********NIC-MANUFACTURER*************************
    Private Sub NMACBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NMACBindingNavigatorSaveItem.Click
        Try
            ' ValidateChildren: under Mono, Validate leaves the field being edited unwritten to the table.
            Me.ValidateChildren()
            Me.NMACBindingSource.EndEdit()
            Me.TableAdapterManager.UpdateAll(Me.ManufacturerDataSet)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
