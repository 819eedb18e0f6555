Imports Microsoft.Win32

' Forms and Mono's registry are shared by all tests: they run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Start: licence dialog, host licence registration, activation dialog, main window.
Public Class StartTests
    Private Const COEML As String = "HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO IT-Solutions\COEML"
    ' The program's company and product, as its own My.Application.Info gives them.
    Private ReadOnly Program As CMAoD_2009.My.MyApplication = CMAoD_2009.My.MyProject.Application
    Private ReadOnly Company As String = Program.Info.CompanyName
    Private ReadOnly Product As String = Program.Info.ProductName

    <Fact>
    Public Sub LicenceIsAcceptedOnlyAfterTheTextIsScrolled()
        Dim ini As New clsINI
        ini.Pfad = Program.Info.DirectoryPath & "\PreRequisites\PDB\main.ini"
        Dim shipped As String = File.ReadAllText(ini.Pfad)
        Dim frm As New FormLicense
        frm.Show()
        Assert.Single(AdapterInfoTests.Messages(Sub() frm.rbIAccept.PerformClick()))
        Assert.Equal("0", ini.WertLesen("LIC", "Accepted", "", 1024))
        frm.RichTextBox1.SelectionStart = frm.RichTextBox1.TextLength
        frm.RichTextBox1.ScrollToCaret()
        Assert.Empty(AdapterInfoTests.Messages(Sub() frm.rbIAccept.PerformClick()))
        Assert.Equal("1", ini.WertLesen("LIC", "Accepted", "", 1024))
        Assert.True(frm.IsDisposed)
        File.WriteAllText(ini.Pfad, shipped)
    End Sub

    <Fact>
    Public Sub NewLic2HostRegistersOnlyAHostWithoutLicence()
        Dim key As String = "Software\" & Company & "\" & Product & "\IParameter"
        Registry.LocalMachine.DeleteSubKeyTree(key, False)
        Dim reg As New ClassReg
        reg.NewLic2Host()
        Dim serial As New clsSerial
        Assert.Equal("DEMO", serial.ReadSerial(Product))
        Dim firstStart As String = serial.ReadFirstStart(Product)
        Assert.NotEqual("", firstStart)
        Registry.LocalMachine.OpenSubKey(key, True).SetValue("FS", "01.01.2009")
        reg.NewLic2Host()
        Assert.Equal("01.01.2009", serial.ReadFirstStart(Product))
    End Sub

    <Fact>
    Public Sub ActivationOkWritesTheChosenOption()
        Using frm As New Firewallfrm
            frm.txtEML.Text = "user@example.org"
            frm.Show()
            frm.OK_Button.PerformClick()
        End Using
        Assert.Equal(1, Registry.GetValue(COEML, "ApplianceSet", Nothing))
        Assert.Equal(0, Registry.GetValue(COEML, "ApplianceUsed", Nothing))
        Assert.Equal("user@example.org", Registry.GetValue(COEML, "EML", Nothing))
        Using frm As New Firewallfrm
            frm.Show()
            frm.RBBMitFirewal.Checked = True
            frm.OK_Button.PerformClick()
        End Using
        Assert.Equal(1, Registry.GetValue(COEML, "ApplianceUsed", Nothing))
        Assert.Equal(1, Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\OBSATIA\CMAOD08\R", "SMPT", Nothing))
    End Sub

    <Fact>
    Public Sub MainWindowOpensFilledAndSavesItsPlaceOnClose()
        Dim key As String = "SOFTWARE\" & Company & "\" & Product & "\MainForm"
        Registry.CurrentUser.CreateSubKey(key).SetValue("Width", 901)
        Dim frm As New MainForm
        frm.Show()
        Application.DoEvents()
        Assert.Equal(901, frm.Width)
        Assert.False(frm.Label8.Visible)
        Assert.True(frm.networkInterfacesCombo.Items.Count > 0)
        Assert.Equal(0, frm.networkInterfacesCombo.SelectedIndex)
        Assert.Contains(frm.lvAdaptersPobs.Items.Cast(Of ListViewItem), Function(i) i.Text = "127.0.0.1" AndAlso i.Checked)
        Assert.NotEqual("-", frm.networkAvailabilityTextLabel.Text)
        frm.Width = 944
        frm.InfoToolStripMenuItem.PerformClick()
        Dim info As frmInfo = Application.OpenForms.OfType(Of frmInfo).Last
        Assert.Contains(GetType(MainForm).Assembly.GetName.Version.ToString, info.txtInfo.Text)
        info.Close()
        frm.btnEnd.PerformClick()
        Assert.True(frm.IsDisposed)
        Assert.Equal(944, Registry.CurrentUser.OpenSubKey(key).GetValue("Width"))
    End Sub
End Class
