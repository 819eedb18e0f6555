Public Class StartTests
    <Fact>
    Public Sub LicenceIniKeepsAcceptanceUntilTheDialogWritesIt()
        Dim pfad As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString, "main.ini")
        Dim ini As New clsINI
        ini.Pfad = pfad
        Assert.Equal("0", ini.WertLesen("LIC", "Accepted", "0", 1024))
        ini.WertSchreiben("LIC", "Accepted", "1")
        ini.WertSchreiben("LIC", "Other", "x")
        Assert.Equal("1", ini.WertLesen("LIC", "Accepted", "0", 1024))
        ini.WertSchreiben("LIC", "Accepted", "0")
        Assert.Equal("0", ini.WertLesen("lic", "accepted", "5", 1024))
        Assert.Equal(3, File.ReadAllLines(pfad).Length)
    End Sub
End Class
