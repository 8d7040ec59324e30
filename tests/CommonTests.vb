Imports System.IO
Imports System.Windows.Forms
Imports gallelin.pcGuardITCommon
Imports gallelin.UserControlLibrary
Imports Xunit

''' <summary>The rules of the common library (gallelin.pcGuardITCommon) and the control library (gallelin.UserControlLibrary) that the service and the plug-ins rest on.</summary>
Public Class CommonTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so calling Dispose
    ''' here too makes every test start with none of the four configuration files, whatever an
    ''' earlier run left behind.
    ''' </summary>
    Public Sub New()
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' pcGuardIT.GuiThemes.xml is not in this list because ThemesLoadWithTheirDefaultAndImages
        ' puts it back itself.
        For Each strFile As String In {"pcGuardIT.DriveConfiguration.xml", "pcGuardIT.ServiceConfiguration.xml", "pcGuardIT.FileConfiguration.xml", "pcGuardIT.Properties.xml"}
            File.Delete(Path.Combine(Application.StartupPath, strFile))
        Next
    End Sub

    ''' <summary>
    ''' The fixed type "3" and size "1000" let a test see that a drive restored only from the file
    ''' keeps its saved fields.
    ''' </summary>
    Private Shared Function Drive(ByVal strId As String, ByVal bChecked As Boolean, ByVal bPresent As Boolean) As ClassDrivesEntry
        Dim entry As New ClassDrivesEntry
        entry.DriveID = strId
        entry.DriveType = "3"
        entry.DriveSize = "1000"
        entry.Checked = bChecked
        entry.DrivePresent = bPresent
        Return entry
    End Function

    <Fact>
    Public Sub DrivesKeepCheckedOrPresentAndMergeOnLoad()
        Dim colSaved As New Collection
        ' The four drives cover every combination of Checked and DrivePresent, and each is keyed
        ' by its DriveID so it can be read back as colPresent("E:").
        For Each entry As ClassDrivesEntry In {Drive("C:", True, True), Drive("D:", False, True), Drive("E:", True, False), Drive("F:", False, False)}
            colSaved.Add(entry, entry.DriveID)
        Next
        ClassCommon.SaveDriveEntries(colSaved)

        ' Present drives take the saved tick; with the flag, saved drives not present are added.
        Dim colPresent As New Collection
        colPresent.Add(Drive("C:", False, True), "C:")
        colPresent.Add(Drive("D:", True, True), "D:")
        ' Without the flag, only drives already in the collection are updated: C: goes in
        ' unchecked and comes back checked, D: goes in checked and comes back unchecked, and the
        ' count stays at 2.
        ClassCommon.LoadDriveEntries(colPresent)
        Assert.Equal(2, colPresent.Count)
        Assert.True(CType(colPresent("C:"), ClassDrivesEntry).Checked)
        Assert.False(CType(colPresent("D:"), ClassDrivesEntry).Checked)

        ' With the flag, E: (saved checked, not present) is added, giving 3 entries. F:, which was
        ' neither checked nor present, does not come back.
        ClassCommon.LoadDriveEntries(colPresent, True)
        Assert.Equal(3, colPresent.Count)
        Dim gone As ClassDrivesEntry = CType(colPresent("E:"), ClassDrivesEntry)
        Assert.False(gone.DrivePresent)
        Assert.True(gone.Checked)
        Assert.Equal("3", gone.DriveType)
        Assert.Equal("1000", gone.DriveSize)
    End Sub

    <Fact>
    Public Sub ServicesFollowTheSameRules()
        Dim colSaved As New Collection
        For Each strName As String In {"kept", "dropped"}
            Dim entry As New ClassServicesEntry
            entry.ServiceName = strName
            ' "dropped" is the unchecked entry. Neither entry is marked present, so only the
            ' checked one should survive the round trip.
            entry.Checked = (strName = "kept")
            colSaved.Add(entry, strName)
        Next
        ClassCommon.SaveServiceEntries(colSaved)

        Dim colLoaded As New Collection
        ClassCommon.LoadServiceEntries(colLoaded, True)
        ' Assert.Single fails unless the collection holds exactly one item, and Assert.IsType both
        ' checks the item's type and casts it.
        Dim loaded As ClassServicesEntry = Assert.IsType(Of ClassServicesEntry)(Assert.Single(colLoaded.Cast(Of Object)()))
        Assert.Equal("kept", loaded.ServiceName)
        ' An entry that comes only from the file is marked as not present.
        Assert.False(loaded.ServicePresent)
    End Sub

    <Fact>
    Public Sub FilesAreAllSavedWithTheirActivity()
        Dim colSaved As New Collection
        Dim today As New ClassFilesEntry
        today.FilePathAndName = "/var/log/today.log"
        today.Activity = "FileActivityType.Today"
        Dim unchecked As New ClassFilesEntry
        unchecked.FilePathAndName = "/var/log/other.log"
        ' These entries are added without keys. The second one is given no Activity, so the test
        ' can see the default it is loaded with.
        colSaved.Add(today)
        colSaved.Add(unchecked)
        ClassCommon.SaveFileEntries(colSaved)

        Dim colLoaded As New Collection
        ' This placeholder is not kept: the count after loading is 2, not 3, so LoadFileEntries
        ' refills the collection instead of merging into it. Collection indexes start at 1.
        colLoaded.Add(New ClassFilesEntry)
        ClassCommon.LoadFileEntries(colLoaded)
        Assert.Equal(2, colLoaded.Count)
        Assert.Equal("/var/log/today.log", CType(colLoaded(1), ClassFilesEntry).FilePathAndName)
        Assert.Equal("FileActivityType.Today", CType(colLoaded(1), ClassFilesEntry).Activity)
        ' The entry that was saved without an Activity loads as "FileActivityType.Existant".
        Assert.Equal("FileActivityType.Existant", CType(colLoaded(2), ClassFilesEntry).Activity)
    End Sub

    <Fact>
    Public Sub PropertiesRoundTripWithHiddenPasswords()
        Dim clsNew As New ClassPcGuardITProperties
        clsNew.KeyPasswd = "key secret"
        clsNew.MailSmtpPass = "smtp secret"
        clsNew.MailTo = "admin@localhost"
        clsNew.LogTimeToSend = "18:30"
        clsNew.CommSyslog = True
        Dim clsFile As New ClassPcGuardITProperties
        ' The values come from clsNew, which is passed as the argument. The instance it is called
        ' on only does the writing.
        clsFile.SaveProperties(clsNew)

        Dim strXml As String = File.ReadAllText(Path.Combine(Application.StartupPath, "pcGuardIT.Properties.xml"))
        ' Neither password may appear as plain text in the XML, yet both must load back unchanged,
        ' so saving and loading have to transform them in opposite directions.
        Assert.DoesNotContain("secret", strXml)

        Dim clsLoaded As New ClassPcGuardITProperties
        Assert.True(clsLoaded.LoadProperties())
        Assert.Equal("key secret", clsLoaded.KeyPasswd)
        Assert.Equal("smtp secret", clsLoaded.MailSmtpPass)
        Assert.Equal("admin@localhost", clsLoaded.MailTo)
        ' The two values are compared as dates, so a different format of the same time, such as
        ' "18:30:00", still passes.
        Assert.Equal(CDate("18:30"), CDate(clsLoaded.LogTimeToSend))
        Assert.True(clsLoaded.CommSyslog)
    End Sub

    <Fact>
    Public Sub MissingPropertiesFileDoesNotLoad()
        ' The constructor has just deleted pcGuardIT.Properties.xml, so this covers the case of no
        ' file at all.
        Assert.False(New ClassPcGuardITProperties().LoadProperties())
    End Sub

    <Fact>
    Public Sub ThemesLoadWithTheirDefaultAndImages()
        ' The test uses the real theme list from the startup folder.
        ' SaveDefaultThemeIntoGuiDefFile rewrites that list, so the Finally block restores its
        ' text.
        Dim strList As String = Path.Combine(Application.StartupPath, "pcGuardIT.GuiThemes.xml")
        Dim strOriginal As String = File.ReadAllText(strList)
        Try
            Dim colThemes As New Collection
            Dim clsCurrent As ClassUserControlStyle = Nothing
            ' The list is expected to hold two themes. The default one is in "user" mode with its
            ' bar and button images loaded, and "Classic" is in system mode but still has a
            ' product logo.
            Assert.True(ClassThemeLibrary.LoadGuiThemeIntoCollection(Application.StartupPath, colThemes, clsCurrent))
            Assert.Equal(2, colThemes.Count)
            Assert.True(clsCurrent.IsDefault)
            Assert.Equal("user", clsCurrent.GraphicsMode)
            Assert.NotNull(clsCurrent.BitmapBar)
            Assert.NotNull(clsCurrent.ButtonTemplate.ImageNormal)
            Assert.Equal(ImageButton.Mode.User, clsCurrent.ButtonTemplate.GraphicsMode)
            Dim clsSystem As ClassUserControlStyle = CType(colThemes("Classic"), ClassUserControlStyle)
            Assert.Equal(ImageButton.Mode.System, clsSystem.ButtonTemplate.GraphicsMode)
            Assert.NotNull(clsSystem.BitmapProductLogo)

            ClassThemeLibrary.SaveDefaultThemeIntoGuiDefFile(colThemes, "Classic")
            Dim colReloaded As New Collection
            ' After Classic has been saved as the default, a reload with True as the last optional
            ' argument must make it the current theme, with a preview image.
            ClassThemeLibrary.LoadGuiThemeIntoCollection(Application.StartupPath, colReloaded, clsCurrent, , True)
            Assert.Equal("Classic", clsCurrent.ThemeName)
            Assert.NotNull(clsCurrent.PreviewImage)
        Finally
            File.WriteAllText(strList, strOriginal)
        End Try
    End Sub

    <Fact>
    Public Sub NewImageButtonShowsOnlyTheControlOfItsMode()
        ' The form is shown because a WinForms child reports Visible as False while its parent is
        ' not shown, which would hide the difference being tested.
        Using frm As New Form
            Dim btn As New ImageButton
            btn.Text = "Save"
            frm.Controls.Add(btn)
            frm.Show()
            ' A new ImageButton, before any theme is applied, shows its label and hides its
            ' template Button.
            Assert.True(CType(Member(btn, "ButtonLabel"), Label).Visible)
            Assert.False(CType(Member(btn, "ButtonTemplate"), Button).Visible)
        End Using
    End Sub

End Class
