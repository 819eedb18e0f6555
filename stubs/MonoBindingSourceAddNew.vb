' Stands in for what Windows Forms' BindingSource.AddNew does and Mono's does not: make the new record the
' current one. Without it the NIC-Manufacturer navigator's "add" appends an empty record but keeps showing
' the record before it, so the user's entries would overwrite that record.
Partial Public Class MainForm

    Private Sub NMACBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles NMACBindingSource.ListChanged
        Try
            If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(Me.NMACBindingSource(e.NewIndex), DataRowView).IsNew Then
                Me.NMACBindingSource.Position = e.NewIndex
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
