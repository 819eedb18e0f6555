' Eventlogs tab: Mono keeps the logs as folders under MONO_EVENTLOG_TYPE, set here for this
' process before any log is read.
Public Class EventlogTests
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "cmaod-eventlogs-" & Guid.NewGuid.ToString)

    Shared Sub New()
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & Folder)
        ' Log names must differ in their first eight characters.
        For Each log As String In New String() {"Three", "Thirty", "Empty"}
            EventLog.CreateEventSource("Source" & log, log)
            For i As Integer = 0 To New Dictionary(Of String, Integer) From {{"Three", 3}, {"Thirty", 30}, {"Empty", 0}}(log) - 1
                EventLog.WriteEntry("Source" & log, "entry #" & i & "#", IIf(i Mod 2 = 0, EventLogEntryType.Warning, EventLogEntryType.Error))
            Next
        Next
    End Sub

    Private Shared Function Choose(ByVal frm As MainForm, ByVal log As String) As String()
        frm.lstEntryType.SelectedItem = log
        Return Shown(frm)
    End Function

    ' The messages shown, in their order.
    Private Shared Function Shown(ByVal frm As MainForm) As String()
        Return Text.RegularExpressions.Regex.Matches(frm.rchEventLogOutput.Text, "entry #\d+#").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Value).ToArray
    End Function

    <Fact>
    Public Sub ChosenLogShowsItsCountAndNewestEntries()
        Using frm As New MainForm
            frm.Show()
            frm.TabControl1.SelectedTab = frm.EventlogTab
            Assert.Equal({"Empty", "Thirty", "Three"}, frm.lstEntryType.Items.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray)

            Assert.Equal({"entry #2#", "entry #1#", "entry #0#"}, Choose(frm, "Three"))
            Assert.Equal("3", frm.txtTotalEntryCount.Text)
            Dim newest As EventLogEntry = New EventLog("Three").Entries(2)
            Assert.StartsWith(newest.TimeWritten.ToString & "  Warning  SourceThree" & vbNewLine & "entry #2#", frm.rchEventLogOutput.Text)

            Dim thirty As String() = Choose(frm, "Thirty")
            Assert.Equal("30", frm.txtTotalEntryCount.Text)
            Assert.Equal(20, thirty.Length)
            Assert.Equal("entry #29#", thirty.First)
            Assert.Equal("entry #10#", thirty.Last)

            frm.NumericUpDown1.Value = 25
            frm.btnViewLogEntries.PerformClick()
            Assert.Equal(25, Shown(frm).Length)
            Assert.Equal("entry #5#", Shown(frm).Last)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyLogOrNoneChosenShowsNoEntries()
        Using frm As New MainForm
            frm.Show()
            frm.TabControl1.SelectedTab = frm.EventlogTab
            ' Refresh before a log is chosen: the reason instead of entries, and no error box.
            frm.btnViewLogEntries.PerformClick()
            Assert.Equal("0", frm.txtTotalEntryCount.Text)
            Assert.NotEqual("", frm.rchEventLogOutput.Text)

            Assert.Empty(Choose(frm, "Empty"))
            Assert.Equal("0", frm.txtTotalEntryCount.Text)
            Assert.Equal("", frm.rchEventLogOutput.Text)
        End Using
    End Sub
End Class
