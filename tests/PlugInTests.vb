Imports System.IO
Imports System.Windows.Forms
Imports GlacialComponents.Controls
Imports gallelin.pcGuardITCommon
Imports Xunit

''' <summary>The plug-ins, each loaded by the Enterprise Manager as a user starts it.</summary>
Public Class PlugInTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets a fresh manager. Dispose closes
    ''' its forms and deletes its files.
    ''' </summary>
    Private ReadOnly manager As New ManagerRun

    Public Sub Dispose() Implements IDisposable.Dispose
        manager.Dispose()
    End Sub

    ''' <summary>A click on a cell of a list, as the mouse gives it.</summary>
    Private Shared Sub ClickCell(ByVal list As GlacialList, ByVal intRow As Integer, ByVal intColumn As Integer)
        ' X starts 2 pixels in and adds the width of each visible column before the target,
        ' landing just inside that column's left edge. Hidden columns add no width.
        Dim intX As Integer = 2
        For i As Integer = 0 To intColumn - 1
            If list.Columns(i).Visible Then intX += list.Columns(i).Width
        Next
        ' Y skips one ItemHeight for the header and one per earlier row, then 2 pixels more. With
        ' an ItemHeight of 20, row 0 gives 20 * 1 + 2 = 22.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, intX, list.ItemHeight * (intRow + 1) + 2, 0)
        ' Down, up and then click run in the order a real click raises them, so handlers tied to
        ' any of the three all run.
        Invoke(list, "OnMouseDown", e)
        Invoke(list, "OnMouseUp", e)
        Invoke(list, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Column(ByVal list As GlacialList, ByVal intColumn As Integer) As String()
        ' The texts of one sub-item index across all rows, in the list's current order.
        Return list.Items.Cast(Of GLItem)().Select(Function(i) i.SubItems(intColumn).Text).ToArray()
    End Function

    <Fact>
    Public Sub DriveCheckerMergesSavedDrivesAndSavesTicks()
        ' Saves a ticked network drive Z: that does not exist here, so the checker must merge it
        ' with the drives it finds.
        File.WriteAllText(ManagerRun.StartupFile("pcGuardIT.DriveConfiguration.xml"),
            "<DriveConfiguration><Drive><DriveID>Z:</DriveID><DriveDescription>gone</DriveDescription><DriveType>4</DriveType><DriveProviderName>\\server\share</DriveProviderName><DriveSize>1</DriveSize><DriveFreeSpace>1</DriveFreeSpace><Checked>true</Checked></Drive></DriveConfiguration>")
        ' Only the drive checker is listed, so PlugIn finds exactly one control.
        manager.WritePlugInList({ManagerRun.BinFile("gallelinpcGuardITDriveChecker.dll"), "gallelin.pcGuardITDriveChecker.UserControlDriveChecker", "gallelin.usercontrol"})
        Dim frm As pcGuardITEnterpriseManager.FormMain = manager.Show()
        Dim checker As gallelin.pcGuardITDriveChecker.UserControlDriveChecker = ManagerRun.PlugIn(Of gallelin.pcGuardITDriveChecker.UserControlDriveChecker)(frm)
        Dim list As GlacialList = CType(Member(checker, "GlacialListDrives"), GlacialList)

        ' This machine's drives, then the saved one that is gone, in dark red with its provider.
        Dim astrIds() As String = Column(list, 1)
        ' On this host the root drive is listed as /.
        Assert.Contains("/", astrIds)
        Assert.Equal("Z:", astrIds.Last())
        ' The missing drive is the last row, after the live ones, and the test expects its type 4
        ' to show as Network drive.
        Dim gone As GLItem = list.Items(list.Items.Count - 1)
        Assert.Equal(Drawing.Color.DarkRed, gone.ForeColor)
        Assert.Equal("Network drive", gone.SubItems(2).Text)
        Assert.Equal("\\server\share", gone.SubItems(3).Text)
        Dim intRoot As Integer = Array.IndexOf(astrIds, "/")
        Assert.Equal("Local disk", list.Items(intRoot).SubItems(2).Text)
        ' The root starts unticked because the saved file ticks only Z:.
        Assert.False(list.Items(intRoot).SubItems(0).Checked)

        ' Ticking the root and untick the gone drive, then Save: the gone drive is dropped.
        ClickCell(list, intRoot, 0)
        ' Column 0 holds the check box, so the two clicks tick the root and untick Z:.
        ClickCell(list, list.Items.Count - 1, 0)
        ' Besides writing the file, Save leaves the configuration-changed marker in Temp.
        Invoke(checker, "LabelDrivesSave_Click", Nothing, EventArgs.Empty)
        Assert.True(File.Exists(ManagerRun.StartupFile("Temp/pcGuardIT.ConfigurationChanged.tmp")))

        Dim colSaved As New Collection
        ' Only the root is ticked in the saved file, and Z: is missing from it, so an unticked
        ' drive that no longer exists is dropped on save.
        ClassCommon.LoadDriveEntries(colSaved, True)
        Assert.Equal({"/"}, colSaved.Cast(Of ClassDrivesEntry)().Where(Function(d) d.Checked).Select(Function(d) d.DriveID).ToArray())
        Assert.DoesNotContain("Z:", colSaved.Cast(Of ClassDrivesEntry)().Select(Function(d) d.DriveID))

        ' Refresh lists again, with the saved tick.
        Invoke(checker, "LabelDrivesRefresh_Click", Nothing, EventArgs.Empty)
        ' The index is looked up again because Refresh rebuilds the rows.
        Assert.True(list.Items(Array.IndexOf(Column(list, 1), "/")).SubItems(0).Checked)
    End Sub

    <Fact>
    Public Sub ModuleInformationListsTheLoadedModulesAndRefreshesALicence()
        manager.WritePlugInList({ManagerRun.BinFile("gallelinpcGuardITDriveChecker.dll"), "gallelin.pcGuardITDriveChecker.UserControlDriveChecker", "gallelin.usercontrol"},
                                {ManagerRun.BinFile("gallelinpcGuardITLicClient.dll"), "gallelin.pcGuardITLicClient.UserControlLicClient", "gallelin.usercontrol.license"},
                                {ManagerRun.BinFile("gallelinpcGuardITContainerInfo.dll"), "gallelin.pcGuardITContainerInfo.UserControlContainerInfo", "gallelin.usercontrol.info"})
        Dim frm As pcGuardITEnterpriseManager.FormMain = manager.Show()
        ' Starting with these three plug-ins opens exactly one licence dialog, which Show cancels.
        Assert.Equal(1, manager.LicenseDialogs)
        Dim info As gallelin.pcGuardITContainerInfo.UserControlContainerInfo = ManagerRun.PlugIn(Of gallelin.pcGuardITContainerInfo.UserControlContainerInfo)(frm)
        Dim list As GlacialList = CType(Member(info, "GlacialListControlInfo"), GlacialList)

        ' Rows follow the plug-in list's order, with ids 3, 5 and 8 in column 0 and display names
        ' in column 1.
        Assert.Equal({"3", "5", "8"}, Column(list, 0))
        Assert.Equal({"Drive Checker", "License Client", "Module Information"}, Column(list, 1))
        ' Columns 4 and 5 are opposite on every row. Column 4's image index is 1 where its text is
        ' True and 0 where it is False.
        Assert.Equal({"True", "False", "True"}, Column(list, 4))
        Assert.Equal({"False", "True", "False"}, Column(list, 5))
        Assert.Equal({1, 0, 1}, list.Items.Cast(Of GLItem)().Select(Function(i) i.SubItems(4).ImageIndex).ToArray())

        ' The licence client's row and Refresh License: the host asks for its key again.
        ClickCell(list, 1, 1)
        ' Row 1 is the licence client, selected by the click above. The refresh runs inside
        ' WhileCancelling, so its new dialog is cancelled and counted, raising the count to 2.
        manager.WhileCancelling(Sub() Invoke(info, "LabelRefreshLicense_Click", Nothing, EventArgs.Empty))
        Assert.Equal(2, manager.LicenseDialogs)
    End Sub

    <Fact>
    Public Sub EventLogViewerGroupsEventsIntoKindsAndSavesTheFilter()
        ' A private log folder, filled by pgEvent before the manager starts so that the viewer
        ' finds the events on load.
        Dim strLogFolder As String = NewTempFolder()
        ' Four events, of which two are Information with id 1. The matching pair collapses into
        ' one row, so the list should show three kinds.
        For Each astrEvent() As String In {({"I", "1", "first"}), ({"I", "1", "again"}), ({"I", "2", "other kind"}), ({"W", "1", "a warning"})}
            Run("pgEvent.exe", strLogFolder, "/L=ViewLog", "/S=ViewSource", "/T=" & astrEvent(0), "/I=" & astrEvent(1), """/M=" & astrEvent(2) & """")
        Next
        ' Set before Show so that the viewer reads from this folder.
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & strLogFolder)
        manager.WritePlugInList({ManagerRun.BinFile("gallelinpcGuardITEventLogViewer.dll"), "gallelin.pcGuardITEventLogViewer.UserControlEventLogViewer", "gallelin.usercontrol"})
        Dim viewer As gallelin.pcGuardITEventLogViewer.UserControlEventLogViewer = ManagerRun.PlugIn(Of gallelin.pcGuardITEventLogViewer.UserControlEventLogViewer)(manager.Show())
        Dim list As GlacialList = CType(Member(viewer, "GlacialListEventLog"), GlacialList)

        ' One row a kind: type, source, category and id.
        Assert.Equal({"Information 1", "Information 2", "Warning 1"}, list.Items.Cast(Of GLItem)().Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(4).Text).OrderBy(Function(k) k).ToArray())
        ' Every kind starts ticked in column 0 and unmarked in column 6.
        Assert.All(list.Items.Cast(Of GLItem)(), Sub(i) Assert.True(i.SubItems(0).Checked And Not i.SubItems(6).Checked))
        Assert.Equal("---", list.Items(0).SubItems(3).Text)

        ' Holding the right button on a row shows that event.
        Dim intWarning As Integer = list.Items.Cast(Of GLItem)().ToList().FindIndex(Function(i) i.SubItems(1).Text = "Warning")
        ' Right button on the warning row, with y worked out as in ClickCell. The details window
        ' is expected only while the button is held.
        Dim e As New MouseEventArgs(MouseButtons.Right, 1, 60, list.ItemHeight * (intWarning + 1) + 2, 0)
        Invoke(list, "OnMouseDown", e)
        Dim frmDetails As Form = CType(Member(viewer, "frmEventLogDetails"), Form)
        Assert.True(frmDetails.Visible)
        Assert.Equal("a warning", CType(Member(frmDetails, "LabelMessageValue"), Label).Text)
        Assert.Equal("ViewSource", CType(Member(frmDetails, "LabelSourceValue"), Label).Text)
        Invoke(list, "OnMouseUp", e)
        ' Releasing the button hides the details again.
        Assert.False(frmDetails.Visible)

        ' Untick the second kind, mark the warning urgent, and untick and mark the first: an
        ' inactive kind cannot stay urgent.
        Dim intSecond As Integer = list.Items.Cast(Of GLItem)().ToList().FindIndex(Function(i) i.SubItems(4).Text = "2")
        Dim intFirst As Integer = list.Items.Cast(Of GLItem)().ToList().FindIndex(Function(i) i.SubItems(1).Text = "Information" And i.SubItems(4).Text = "1")
        ClickCell(list, intSecond, 0)
        ClickCell(list, intWarning, 6)
        ' The first kind is unticked before it is marked, so the mark lands on an inactive kind
        ' and must not stay. The saved file below shows it with Urgent False.
        ClickCell(list, intFirst, 0)
        ClickCell(list, intFirst, 6)
        ' A write that fails keeps the changes unsaved, and the next Save writes them.
        Directory.CreateDirectory(ManagerRun.StartupFile("pcGuardIT.EventLogConfiguration.ViewLog.xml"))
        Invoke(viewer, "LabelEventSave_Click", Nothing, EventArgs.Empty)
        Directory.Delete(ManagerRun.StartupFile("pcGuardIT.EventLogConfiguration.ViewLog.xml"))
        Invoke(viewer, "LabelEventSave_Click", Nothing, EventArgs.Empty)
        Assert.True(File.Exists(ManagerRun.StartupFile("Temp/pcGuardIT.ConfigurationChanged.tmp")))

        Dim ds As New DataSet
        ' The schema is loaded before the data, so the columns take its types.
        ds.ReadXmlSchema(ManagerRun.StartupFile("pcGuardIT.EventLogConfiguration.xsd"))
        ds.ReadXml(ManagerRun.StartupFile("pcGuardIT.EventLogConfiguration.ViewLog.xml"))
        ' Only Warning 1 stays ticked and urgent. Both Information kinds are unticked and not
        ' urgent.
        Assert.Equal({"Information 1 False False", "Information 2 False False", "Warning 1 True True"},
                     ds.Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) r("EntryType") & " " & r("EventID") & " " & r("Checked") & " " & r("Urgent")).OrderBy(Function(k) k).ToArray())

        ' Refresh reads the saved filter back, past a row without a user name.
        Dim drBad As DataRow = ds.Tables(0).NewRow
        For Each strColumn As String In {"EntryType", "DateTime", "Source", "Category", "EventID", "MachineName", "Message"}
            drBad(strColumn) = "9"
        Next
        drBad("Checked") = False
        drBad("Urgent") = False
        ds.Tables(0).Rows.InsertAt(drBad, 0)
        ds.WriteXml(ManagerRun.StartupFile("pcGuardIT.EventLogConfiguration.ViewLog.xml"))
        ' After Refresh the rows carry the same ticks and marks as were saved, and the inserted
        ' row adds no kind.
        Invoke(viewer, "LabelEventRefresh_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"Information 1 False False", "Information 2 False False", "Warning 1 True True"},
                     list.Items.Cast(Of GLItem)().Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(4).Text & " " & i.SubItems(0).Checked & " " & i.SubItems(6).Checked).OrderBy(Function(k) k).ToArray())
        ' This test's own filter file and log folder are removed here, since Dispose knows nothing
        ' of them.
        File.Delete(ManagerRun.StartupFile("pcGuardIT.EventLogConfiguration.ViewLog.xml"))
        Directory.Delete(strLogFolder, True)
    End Sub

    <Fact>
    Public Sub FileCheckerEditsDeletesAndSavesItsFiles()
        ' The test assembly's own path gives a file that is known to exist.
        Dim strPresent As String = GetType(PlugInTests).Assembly.Location
        ' One file that exists and one that does not, each with a different activity value.
        File.WriteAllText(ManagerRun.StartupFile("pcGuardIT.FileConfiguration.xml"),
            "<FileConfiguration><File><FilePathAndName>" & strPresent & "</FilePathAndName><Checked>true</Checked><Activity>FileActivityType.Today</Activity></File>" &
            "<File><FilePathAndName>/no/such/file.log</FilePathAndName><Checked>true</Checked><Activity>FileActivityType.Existant</Activity></File></FileConfiguration>")
        manager.WritePlugInList({ManagerRun.BinFile("gallelinpcGuardITFileChecker.dll"), "gallelin.pcGuardITFileChecker.UserControlFileChecker", "gallelin.usercontrol"})
        Dim checker As gallelin.pcGuardITFileChecker.UserControlFileChecker = ManagerRun.PlugIn(Of gallelin.pcGuardITFileChecker.UserControlFileChecker)(manager.Show())
        Dim list As GlacialList = CType(Member(checker, "GlacialListFiles"), GlacialList)

        Assert.Equal({strPresent, "/no/such/file.log"}, Column(list, 1))
        Assert.Equal({"Changed today", "File exists"}, Column(list, 5))
        ' The missing file is drawn in dark red with --- in column 2, while the existing one shows
        ' a real value there.
        Assert.Equal(Drawing.Color.DarkRed, list.Items(1).ForeColor)
        Assert.Equal("---", list.Items(1).SubItems(2).Text)
        Assert.NotEqual("---", list.Items(0).SubItems(2).Text)

        ' The activity is chosen in the cell's drop-down.
        ClickCell(list, 1, 5)
        ' Clicking the activity cell opens a single drop-down inside the list.
        Dim cmbActivity As ComboBox = list.Controls.OfType(Of ComboBox)().Single()
        ' The drop-down's order differs from the saved one, so index 1 means Changed today.
        Assert.Equal({"File exists", "Changed today"}, cmbActivity.Items.Cast(Of String)().ToArray())
        cmbActivity.SelectedIndex = 1
        ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, so it is raised
        ' by hand. Committing removes the drop-down and writes the choice into the cell.
        Invoke(cmbActivity, "OnSelectionChangeCommitted", EventArgs.Empty)
        Assert.Empty(list.Controls.OfType(Of ComboBox)())
        Assert.Equal("Changed today", list.Items(1).SubItems(5).Text)

        ' Delete removes the selected row; Save writes the rest.
        ClickCell(list, 0, 1)
        ' Delete acts on the row chosen by the click on row 0.
        Invoke(checker, "LabelDeleteEntry_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"/no/such/file.log"}, Column(list, 1))
        Invoke(checker, "LabelFilesSave_Click", Nothing, EventArgs.Empty)
        Assert.True(File.Exists(ManagerRun.StartupFile("Temp/pcGuardIT.ConfigurationChanged.tmp")))

        Dim colSaved As New Collection
        ClassCommon.LoadFileEntries(colSaved)
        ' One entry is saved, and the choice made in the drop-down is stored as
        ' FileActivityType.Today.
        Dim saved As ClassFilesEntry = CType(Assert.Single(colSaved.Cast(Of Object)()), ClassFilesEntry)
        Assert.Equal("/no/such/file.log", saved.FilePathAndName)
        Assert.Equal("FileActivityType.Today", saved.Activity)
        ' Refresh reloads the list from the saved file.
        Invoke(checker, "LabelFilesRefresh_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"Changed today"}, Column(list, 5))
    End Sub

    <Fact>
    Public Sub ClientOptionsShowChecksAndSaveTheSettingsAndTheTheme()
        ' The themes file is kept so that Finally can restore it after a theme is chosen and
        ' saved.
        Dim strThemes As String = ManagerRun.StartupFile("pcGuardIT.GuiThemes.xml")
        Dim strThemesBefore As String = File.ReadAllText(strThemes)
        Dim strSettings As String = ManagerRun.StartupFile("pcGuardIT.Properties.xml")
        Dim strLogFolder As String = NewTempFolder()
        ' Three logs of the test's own, so GetEventLogs returns more than one log.
        Dim astrOwnLogs() As String = {"OptLogA", "OptLogB", "OptLogC"}
        For Each strLog As String In astrOwnLogs
            Run("pgEvent.exe", strLogFolder, "/L=" & strLog, "/S=" & strLog & "Source", "/M=one")
        Next
        Try
            ' Known settings are stored before the manager starts. 18.5 hours after midnight is
            ' 18:30, which is checked as HH:mm at the end.
            Dim clsStored As New ClassPcGuardITProperties
            clsStored.MailTo = "admin@localhost"
            clsStored.LogTimeToSend = Today.AddHours(18.5).ToString()
            clsStored.EnterpriseServerPort = "15121"
            clsStored.ClientServerPort = "15120"
            ' Calls SaveProperties on a fresh instance, passing it the values to store.
            Call New ClassPcGuardITProperties().SaveProperties(clsStored)
            manager.WritePlugInList({ManagerRun.BinFile("gallelinpcGuardITClientOptions.dll"), "gallelin.pcGuardITClientOptions.UserControlClientOptions", "gallelin.usercontrol"})
            Dim options As gallelin.pcGuardITClientOptions.UserControlClientOptions = ManagerRun.PlugIn(Of gallelin.pcGuardITClientOptions.UserControlClientOptions)(manager.Show())
            ' Shorthand that fetches a named control of the options panel.
            Dim field As Func(Of String, Control) = Function(strName) CType(Member(options, strName), Control)

            ' The stored settings, and the fields their switches enable.
            Assert.Equal("admin@localhost", field("TextBoxOptEmailTo").Text)
            Assert.Equal("HTML", field("ComboBoxMailFormat").Text)
            Assert.Equal({"PNG", "GIF"}, CType(field("ComboBoxMailPictureFormat"), ComboBox).Items.Cast(Of String)().ToArray())
            ' Enabled fields follow the stored switches. The SMTP field is on, and the server port
            ' and syslog address are off.
            Assert.True(field("TextBoxSmtpServer").Enabled)
            Assert.False(field("TextBoxPgServerIpPort").Enabled)
            Assert.False(field("TextBoxSyslogServerIpAddress").Enabled)
            Assert.Equal("*"c, CType(field("TextBoxOptPass"), TextBox).PasswordChar)
            CType(field("CheckBoxCommSyslog"), CheckBox).Checked = True
            ' Ticking the syslog box enables its address field at once.
            Assert.True(field("TextBoxSyslogServerIpAddress").Enabled)

            ' Two equal ports: nothing is written.
            field("TextBoxOptEmailTo").Text = "changed@localhost"
            field("TextBoxSyslogServerIpAddress").Text = "127.0.0.1"
            field("TextBoxSyslogServerIpPort").Text = "5514"
            ' A client port of 15121 equals the stored server port of 15121, so Save writes
            ' nothing, not even the change marker.
            field("TextBoxPgClientIpPort").Text = "15121"
            Dim strBefore As String = File.ReadAllText(strSettings)
            Invoke(options, "LabelOptionsSave_Click", Nothing, EventArgs.Empty)
            Assert.Equal(strBefore, File.ReadAllText(strSettings))
            Assert.False(File.Exists(ManagerRun.StartupFile("Temp/pcGuardIT.ConfigurationChanged.tmp")))
            ' With remoting off, the two ports show why.
            Assert.Equal(Drawing.Color.MistyRose, field("TextBoxPgClientIpPort").BackColor)
            Assert.Equal(Drawing.Color.MistyRose, field("TextBoxPgServerIpPort").BackColor)

            ' The user-name switch empties the filter of every log that has one; the first log has none.
            Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & strLogFolder)
            ' GetEventLogs' order decides which log gets no filter file. Every other log gets an
            ' empty configuration element.
            Dim astrLogs() As String = EventLog.GetEventLogs().Select(Function(l) l.Log).ToArray()
            For Each strLog As String In astrLogs.Skip(1)
                File.WriteAllText(ManagerRun.StartupFile("pcGuardIT.EventLogConfiguration." & strLog & ".xml"), "<EventLogConfiguration />")
            Next
            ' Ticking this switch is what leaves each of those filter files empty, as checked
            ' after the save.
            CType(field("CheckBoxConsiderUserName"), CheckBox).Checked = True

            ' Corrected: the settings, the days, the hidden password and the chosen theme are saved.
            field("TextBoxPgClientIpPort").Text = "15122"
            field("TextBoxOptPass").Text = "key secret"
            CType(field("CheckBoxSendEveryDay"), CheckBox).Checked = False
            For Each strDay As String In {"CheckBoxMonday", "CheckBoxTuesday", "CheckBoxWednesday", "CheckBoxThursday", "CheckBoxFriday", "CheckBoxSaturday", "CheckBoxSunday"}
                ' Only Monday and Wednesday are ticked. They are saved as 1010000, one digit a day
                ' from Monday to Sunday.
                CType(field(strDay), CheckBox).Checked = (strDay = "CheckBoxMonday" Or strDay = "CheckBoxWednesday")
            Next
            ' Reaches into the nested theme selector to choose Classic.
            CType(Member(field("UserControlThemesSelectorInOptions"), "ComboBoxThemes"), ComboBox).SelectedItem = "Classic"
            Invoke(options, "LabelOptionsSave_Click", Nothing, EventArgs.Empty)
            Assert.True(File.Exists(ManagerRun.StartupFile("Temp/pcGuardIT.ConfigurationChanged.tmp")))
            ' The password's text does not appear in the settings file, yet LoadProperties gives
            ' it back unchanged.
            Assert.DoesNotContain("secret", File.ReadAllText(strSettings))

            Dim clsSaved As New ClassPcGuardITProperties
            Assert.True(clsSaved.LoadProperties())
            Assert.Equal("changed@localhost", clsSaved.MailTo)
            Assert.Equal("key secret", clsSaved.KeyPasswd)
            Assert.True(clsSaved.CommSyslog)
            Assert.Equal("5514", clsSaved.SyslogServerPort)
            Assert.Equal("15122", clsSaved.ClientServerPort)
            Assert.Equal("1010000", clsSaved.LogSendDays)
            ' The stored time reads back as 18:30.
            Assert.Equal("18:30", CDate(clsSaved.LogTimeToSend).ToString("HH:mm"))
            For Each strLog As String In astrLogs.Skip(1)
                ' Each filter file written above now holds an empty string.
                Assert.Equal("", File.ReadAllText(ManagerRun.StartupFile("pcGuardIT.EventLogConfiguration." & strLog & ".xml")))
            Next

            ' The manager starts with the chosen theme next time.
            Dim frmNext As pcGuardITEnterpriseManager.FormMain = manager.Show()
            Assert.Equal("Classic", CType(Member(frmNext, "clsCurrentGuiTheme"), gallelin.UserControlLibrary.ClassUserControlStyle).ThemeName)
        Finally
            ' Restores the themes file and removes the settings and this test's filter files, even
            ' after a failed assertion.
            File.WriteAllText(strThemes, strThemesBefore)
            File.Delete(strSettings)
            File.Delete(ManagerRun.StartupFile("Temp/pcGuardIT.EntConfigurationChanged.tmp"))
            For Each strLog As String In astrOwnLogs
                File.Delete(ManagerRun.StartupFile("pcGuardIT.EventLogConfiguration." & strLog & ".xml"))
            Next
            Directory.Delete(strLogFolder, True)
        End Try
    End Sub

End Class
