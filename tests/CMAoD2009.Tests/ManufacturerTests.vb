Imports System.Data

' The NIC-Manufacturer tab's table, filled from Databases\Manufacturer.xml and saved there.
Public Class ManufacturerTests

    ' A copy of the table that the program ships beside itself.
    Private Shared Function CopyOfTheShippedTable() As String
        Dim fileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".xml")
        File.Copy(New CMAoD_2009.ManufacturerDataSetTableAdapters.nMACTableAdapter().FileName, fileName)
        Return fileName
    End Function

    ' The main window with its table filled from the file, as Me.Load fills it.
    Private Shared Function FormOn(ByVal fileName As String) As MainForm
        Dim form As New MainForm
        form.NMACTableAdapter.FileName = fileName
        form.NMACTableAdapter.Fill(form.ManufacturerDataSet.nMAC)
        Return form
    End Function

    Private Shared Sub Save(ByVal form As MainForm)
        form.NMACBindingNavigatorSaveItem.PerformClick()
        form.Dispose()
    End Sub

    <Fact>
    Public Sub TableFillsFromTheFileAndDeleteThenSaveChangesIt()
        Dim fileName As String = CopyOfTheShippedTable()
        Dim form As MainForm = FormOn(fileName)
        Dim rows As Integer = form.NMACBindingSource.Count
        Assert.True(rows > 3)
        Assert.Equal("00000C", CType(form.NMACBindingSource.Current, DataRowView)("MAC"))
        form.NMACBindingSource.MoveLast()
        Dim last As String = CType(form.NMACBindingSource.Current, DataRowView)("Hersteller")
        form.NMACBindingSource.RemoveCurrent()
        Save(form)

        Assert.DoesNotContain(last, File.ReadAllText(fileName))
        form = FormOn(fileName)
        Assert.Equal(rows - 1, form.NMACBindingSource.Count)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub RowsAddedInTwoSessionsAreBothKept()
        Dim fileName As String = CopyOfTheShippedTable()
        For Each maker As String In {"Erster Hersteller", "Zweiter Hersteller"}
            Dim form As MainForm = FormOn(fileName)
            form.NMACBindingSource.AddNew()
            CType(form.NMACBindingSource.Current, DataRowView)("Hersteller") = maker
            Save(form)
        Next
        Dim form2 As MainForm = FormOn(fileName)
        Assert.Equal(2, form2.ManufacturerDataSet.Tables("nMAC").Select("Hersteller LIKE '* Hersteller'").Length)
        form2.Dispose()
    End Sub
End Class
