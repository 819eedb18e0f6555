Imports System.Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the chosen log's entry count and its newest entries, as many as NumericUpDown1 says,
    ''' newest first.
    ''' </summary>
    Private Sub lstEntryType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEntryType.SelectedIndexChanged
        Try
            logType = lstEntryType.SelectedItem.ToString
        Catch ex As Exception
        End Try
        ShowLogEntries()
    End Sub

    Private Sub btnViewLogEntries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLogEntries.Click
        ShowLogEntries()
    End Sub

    Private Sub ShowLogEntries()
        Dim output As New StringBuilder
        Dim entry As EventLogEntry

        Try
            Me.Cursor = Cursors.WaitCursor
            EntriesToDisplay = CInt(NumericUpDown1.Value)
            Dim log As New EventLog(logType)
            Dim entryCount As Integer = log.Entries.Count
            txtTotalEntryCount.Text = entryCount.ToString
            For i As Integer = entryCount - 1 To Math.Max(0, entryCount - EntriesToDisplay) Step -1
                entry = log.Entries(i)
                output.Append(entry.TimeWritten.ToString & "  " & entry.EntryType.ToString & "  " & entry.Source & vbNewLine & entry.Message & vbNewLine & vbNewLine)
            Next
        Catch ex As Exception
            ' No log chosen, or the log cannot be read: the reason stands in the output box.
            txtTotalEntryCount.Text = "0"
            output.Append(ex.Message)
        End Try
        rchEventLogOutput.Text = output.ToString
        Me.Cursor = Cursors.Default
    End Sub
End Class
