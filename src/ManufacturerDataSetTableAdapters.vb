' The table adapters of ManufacturerDataSet. ManufacturerConnectionString names a Jet .mdb, and Jet/OleDb
' do not exist under Mono, so the nMAC table is kept as the DataSet's own XML: Databases\Manufacturer.xml
' beside the program.
Namespace ManufacturerDataSetTableAdapters

    Public Class nMACTableAdapter
        Inherits System.ComponentModel.Component

        Public ClearBeforeFill As Boolean
        Friend FileName As String = My.Application.Info.DirectoryPath & "\Databases\Manufacturer.xml"

        Public Function Fill(ByVal dataTable As ManufacturerDataSet.nMACDataTable) As Integer
            If Me.ClearBeforeFill = True Then
                dataTable.Clear()
            End If
            dataTable.DataSet.ReadXml(FileName)
            dataTable.AcceptChanges()
            Return dataTable.Rows.Count
        End Function

        Public Function Update(ByVal dataTable As ManufacturerDataSet.nMACDataTable) As Integer
            Dim changes As DataTable = dataTable.GetChanges()
            If changes Is Nothing Then Return 0
            dataTable.AcceptChanges()
            dataTable.DataSet.WriteXml(FileName)
            Return changes.Rows.Count
        End Function
    End Class

    Public Class TableAdapterManager
        Inherits System.ComponentModel.Component

        Public BackupDataSetBeforeUpdate As Boolean
        Public nMACTableAdapter As nMACTableAdapter
        Public UpdateOrder As UpdateOrderOption

        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
            UpdateInsertDelete = 1
        End Enum

        Public Function UpdateAll(ByVal dataSet As ManufacturerDataSet) As Integer
            Return Me.nMACTableAdapter.Update(dataSet.nMAC)
        End Function
    End Class
End Namespace
