Imports System.IO
Imports System.Windows.Forms
Imports gallelin.UserControlLibrary
Imports pcGuardITEnterpriseManager
Imports Xunit

''' <summary>The Enterprise Manager loading its plug-ins, and the licence rules they rest on.</summary>
Public Class EnterpriseManagerTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance, and so a new ManagerRun, for each test, and Dispose releases it
    ''' afterwards.
    ''' </summary>
    Private ReadOnly manager As New ManagerRun

    Public Sub Dispose() Implements IDisposable.Dispose
        manager.Dispose()
    End Sub

    Private Shared Function Buttons(ByVal frm As FormMain) As List(Of String)
        ' Buttons gives the texts of the ImageButtons on the form's BlendPanelBg panel. The
        ' panel's container and header are read the same way through Member.
        Return CType(Member(frm, "BlendPanelBg"), Control).Controls.OfType(Of ImageButton)().Select(Function(b) b.Text).ToList()
    End Function

    <Fact>
    Public Sub PlugInsAreLoadedByTheirTypeAndLicence()
        Dim strTests As String = GetType(FreePlugIn).Assembly.Location
        ' Each entry gives an assembly path, a type name and a kind string. The test expects the
        ' kind and the licence need to decide whether a module gets a panel entry and a button.
        manager.WritePlugInList({strTests, "pcGuardIT.Tests.FreePlugIn", "gallelin.usercontrol"},
                        {strTests, "pcGuardIT.Tests.PlainControl", "plain.control"},
                        {strTests, "pcGuardIT.Tests.LicensedPlugIn", "gallelin.usercontrol"},
                        {strTests, "pcGuardIT.Tests.FreeLicensePlugIn", "gallelin.usercontrol.license"},
                        {Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "gallelinpcGuardITLicClient.dll"), "gallelin.pcGuardITLicClient.UserControlLicClient", "gallelin.usercontrol.license"},
                        {strTests, "pcGuardIT.Tests.InfoPlugIn", "gallelin.usercontrol.info"})
        Dim frm As FormMain = manager.Show()
        Try
            ' The two modules that need a licence asked for it and got no panel entry.
            Assert.Equal(2, manager.LicenseDialogs)
            Dim lstPanel As List(Of String) = CType(Member(frm, "PanelContainer"), Control).Controls.Cast(Of Control)().Select(Function(c) c.GetType().Name).ToList()
            Assert.Equal({"FreePlugIn", "PlainControl", "FreeLicensePlugIn", "InfoPlugIn"}, lstPanel)

            ' A button for each shown module but the licence module; the info module has its own.
            Assert.Equal({"Free Module", "Info Module", "pcGuardIT.Tests.Plai"}, Buttons(frm).OrderBy(Function(s) s).ToArray())

            Dim info As InfoPlugIn = CType(Member(frm, "PanelContainer"), Control).Controls.OfType(Of InfoPlugIn)().Single()
            ' The info module receives one line for each of the six list entries, in list order,
            ' including the ones that got no panel entry.
            Assert.Equal(6, info.ControlInformations.Length)
            Assert.Equal("2;Free Module;A module that needs no licence;;True;False;0", info.ControlInformations(0))
            ' A plain control without module information is described by its type name twice,
            ' followed by "---" placeholders.
            Assert.Equal("pcGuardIT.Tests.PlainControl;pcGuardIT.Tests.PlainControl;---;---;---", info.ControlInformations(1))
            Assert.StartsWith("7;Licensed Module;", info.ControlInformations(2))
            ' The licensed module's line holds ";False;True;" where the free module's line holds
            ' ";True;False;".
            Assert.Contains(";False;True;", info.ControlInformations(2))
            Assert.StartsWith("5;License Client;", info.ControlInformations(4))
            Assert.StartsWith("0;Info Module;", info.ControlInformations(5))

            ' The first module shows with its description; a button shows its module.
            Dim lblHeader As Label = CType(Member(frm, "LabelControlName"), Label)
            ' The header shows the first module's description, preceded by a space.
            Assert.Equal(" A module that needs no licence", lblHeader.Text)
            Dim btnPlain As ImageButton = CType(Member(frm, "BlendPanelBg"), Control).Controls.OfType(Of ImageButton)().First(Function(b) b.Text = "pcGuardIT.Tests.Plai")
            ' Calling the private click handler directly stands for a click on the button.
            ' Afterwards the header shows the button text and only the chosen module is visible.
            Invoke(frm, "ImageLabel_Clicked", btnPlain, EventArgs.Empty)
            Assert.Equal(" pcGuardIT.Tests.Plai", lblHeader.Text)
            Assert.True(CType(Member(frm, "PanelContainer"), Control).Controls.OfType(Of PlainControl)().Single().Visible)
            Assert.False(CType(Member(frm, "PanelContainer"), Control).Controls.OfType(Of FreePlugIn)().First().Visible)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub WindowComesBackWhereItWasLeft()
        Dim strTests As String = GetType(FreePlugIn).Assembly.Location
        manager.WritePlugInList({strTests, "pcGuardIT.Tests.FreePlugIn", "gallelin.usercontrol"})
        Dim frm As FormMain = manager.Show()
        frm.Bounds = New Drawing.Rectangle(40, 30, 700, 500)
        ' OnDeactivate is expected to store the bounds, so the second Show, using the same
        ' ManagerRun, must restore exactly 40, 30, 700 by 500.
        Invoke(frm, "OnDeactivate", EventArgs.Empty)
        frm.Close()

        frm = manager.Show()
        Try
            Assert.Equal(New Drawing.Rectangle(40, 30, 700, 500), frm.Bounds)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LicenceDialogRefusesATypedKey()
        Dim frm As New FormLicense
        ' Module 5 is the License Client, which also appears in ControlInformations(4) above.
        frm.ModuleID = "5"
        frm.ModuleName = "License Client"
        frm.Show()
        Try
            Dim keyControl As PaperKeyControl = CType(Member(frm, "PaperKeyControlForPG"), PaperKeyControl)
            For Each txtGroup As TextBox In {keyControl.TextBox1, keyControl.TextBox2, keyControl.TextBox3, keyControl.TextBox4, keyControl.TextBox5}
                txtGroup.Text = "A1B2C"
            Next
            ' The test expects the typed key to be refused even though Save was clicked: the third
            ' group turns MistyRose and no pcGuardIT.License.xml is written.
            Invoke(frm, "ImageButtonSave_Click", Nothing, EventArgs.Empty)

            Assert.True(CBool(Member(frm, "SaveClicked")))
            Assert.False(CBool(Member(frm, "IsKeyValid")))
            Assert.Equal(Drawing.Color.MistyRose, keyControl.TextBox3.BackColor)
            Assert.False(File.Exists(Path.Combine(Application.StartupPath, "pcGuardIT.License.xml")))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>A licence record that grants module 7 of version 1.0, sub id 1, count 3.</summary>
    Private Shared Function Licence() As gallelin.LicInfo.ClassLicenseInfo
        Dim clsLicence As New gallelin.LicInfo.ClassLicenseInfo
        clsLicence.VersionMajor = "1"
        clsLicence.VersionMinor = "0"
        clsLicence.ProduktSubId = "1"
        ' The Mid statement sets the 7th character of ProduktMap to "1", marking module 7 in the
        ' map.
        Mid(clsLicence.ProduktMap, 7, 1) = "1"
        ' Split on ";", this map has eight fields. Field 7, counting from 0, is "3", which
        ' ValidateLicense copies into LicenseCount for module 7.
        clsLicence.LicenseCountMap = "0;0;0;0;0;0;0;3"
        Return clsLicence
    End Function

    <Fact>
    Public Sub LicenceMustMatchVersionModuleEditionAndFeatures()
        Dim plugIn As New LicensedPlugIn
        plugIn.ModuleLicenseInformation = New gallelin.LicInfo.ClassLicenseInfo
        ' An empty licence record fails validation for a module that needs a licence.
        Assert.False(plugIn.ValidateLicense())

        plugIn.ModuleLicenseInformation = Licence()
        Assert.True(plugIn.ValidateLicense())
        Assert.Equal("3", plugIn.ModuleLicenseInformation.LicenseCount)

        ' Each change breaks the valid record in exactly one place (minor version, major version,
        ' the module 7 position or the sub id), and any one of these alone makes validation fail.
        For Each change As Action(Of gallelin.LicInfo.ClassLicenseInfo) In {
                Sub(l) l.VersionMinor = "1",
                Sub(l) l.VersionMajor = "2",
                Sub(l) Mid(l.ProduktMap, 7, 1) = "0",
                Sub(l) l.ProduktSubId = "0"}
            Dim clsLicence As gallelin.LicInfo.ClassLicenseInfo = Licence()
            change(clsLicence)
            plugIn.ModuleLicenseInformation = clsLicence
            Assert.False(plugIn.ValidateLicense())
        Next

        ' A required feature must be granted by the map as well.
        plugIn.RequireFeature(9)
        plugIn.ModuleLicenseInformation = Licence()
        Assert.False(plugIn.ValidateLicense())
        Mid(plugIn.ModuleLicenseInformation.ProduktMap, 9, 1) = "1"
        Assert.True(plugIn.ValidateLicense())
    End Sub

    <Fact>
    Public Sub ModuleWithoutLicenceNeedIsAlwaysValid()
        Dim plugIn As New FreePlugIn
        plugIn.ModuleLicenseInformation = New gallelin.LicInfo.ClassLicenseInfo
        ' A module that needs no licence validates even an empty record, and its LicenseCount is
        ' set to "0".
        Assert.True(plugIn.ValidateLicense())
        Assert.Equal("0", plugIn.ModuleLicenseInformation.LicenseCount)
    End Sub

End Class
