Imports System.IO
Imports System.Windows.Forms
Imports GlacialComponents.Controls
Imports gallelin.pcGuardITCommon
Imports Xunit

''' <summary>The plug-ins (012-016, 010), each loaded by the Enterprise Manager as a user starts it.</summary>
Public Class PlugInTests
    Implements IDisposable

    Private ReadOnly manager As New ManagerRun

    Public Sub Dispose() Implements IDisposable.Dispose
        manager.Dispose()
    End Sub

    ''' <summary>A click on a cell of a list, as the mouse gives it.</summary>
    Private Shared Sub ClickCell(ByVal list As GlacialList, ByVal intRow As Integer, ByVal intColumn As Integer)
        Dim intX As Integer = 2
        For i As Integer = 0 To intColumn - 1
            If list.Columns(i).Visible Then intX += list.Columns(i).Width
        Next
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, intX, list.ItemHeight * (intRow + 1) + 2, 0)
        Invoke(list, "OnMouseDown", e)
        Invoke(list, "OnMouseUp", e)
        Invoke(list, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Column(ByVal list As GlacialList, ByVal intColumn As Integer) As String()
        Return list.Items.Cast(Of GLItem)().Select(Function(i) i.SubItems(intColumn).Text).ToArray()
    End Function

    <Fact>
    Public Sub DriveCheckerMergesSavedDrivesAndSavesTicks()
        File.WriteAllText(ManagerRun.StartupFile("pcGuardIT.DriveConfiguration.xml"),
            "<DriveConfiguration><Drive><DriveID>Z:</DriveID><DriveDescription>gone</DriveDescription><DriveType>4</DriveType><DriveProviderName>\\server\share</DriveProviderName><DriveSize>1</DriveSize><DriveFreeSpace>1</DriveFreeSpace><Checked>true</Checked></Drive></DriveConfiguration>")
        manager.WritePlugInList({ManagerRun.BinFile("gallelinpcGuardITDriveChecker.dll"), "gallelin.pcGuardITDriveChecker.UserControlDriveChecker", "gallelin.usercontrol"})
        Dim frm As pcGuardITEnterpriseManager.FormMain = manager.Show()
        Dim checker As gallelin.pcGuardITDriveChecker.UserControlDriveChecker = ManagerRun.PlugIn(Of gallelin.pcGuardITDriveChecker.UserControlDriveChecker)(frm)
        Dim list As GlacialList = CType(Member(checker, "GlacialListDrives"), GlacialList)

        ' This machine's drives, then the saved one that is gone, in dark red with its provider.
        Dim astrIds() As String = Column(list, 1)
        Assert.Contains("/", astrIds)
        Assert.Equal("Z:", astrIds.Last())
        Dim gone As GLItem = list.Items(list.Items.Count - 1)
        Assert.Equal(Drawing.Color.DarkRed, gone.ForeColor)
        Assert.Equal("Network drive", gone.SubItems(2).Text)
        Assert.Equal("\\server\share", gone.SubItems(3).Text)
        Dim intRoot As Integer = Array.IndexOf(astrIds, "/")
        Assert.Equal("Local disk", list.Items(intRoot).SubItems(2).Text)
        Assert.False(list.Items(intRoot).SubItems(0).Checked)

        ' Ticking the root and untick the gone drive, then Save: the gone drive is dropped.
        ClickCell(list, intRoot, 0)
        ClickCell(list, list.Items.Count - 1, 0)
        Invoke(checker, "LabelDrivesSave_Click", Nothing, EventArgs.Empty)
        Assert.True(File.Exists(ManagerRun.StartupFile("Temp/pcGuardIT.ConfigurationChanged.tmp")))

        Dim colSaved As New Collection
        ClassCommon.LoadDriveEntries(colSaved, True)
        Assert.Equal({"/"}, colSaved.Cast(Of ClassDrivesEntry)().Where(Function(d) d.Checked).Select(Function(d) d.DriveID).ToArray())
        Assert.DoesNotContain("Z:", colSaved.Cast(Of ClassDrivesEntry)().Select(Function(d) d.DriveID))

        ' Refresh lists again, with the saved tick.
        Invoke(checker, "LabelDrivesRefresh_Click", Nothing, EventArgs.Empty)
        Assert.True(list.Items(Array.IndexOf(Column(list, 1), "/")).SubItems(0).Checked)
    End Sub

    <Fact>
    Public Sub ModuleInformationListsTheLoadedModulesAndRefreshesALicence()
        manager.WritePlugInList({ManagerRun.BinFile("gallelinpcGuardITDriveChecker.dll"), "gallelin.pcGuardITDriveChecker.UserControlDriveChecker", "gallelin.usercontrol"},
                                {ManagerRun.BinFile("gallelinpcGuardITLicClient.dll"), "gallelin.pcGuardITLicClient.UserControlLicClient", "gallelin.usercontrol.license"},
                                {ManagerRun.BinFile("gallelinpcGuardITContainerInfo.dll"), "gallelin.pcGuardITContainerInfo.UserControlContainerInfo", "gallelin.usercontrol.info"})
        Dim frm As pcGuardITEnterpriseManager.FormMain = manager.Show()
        Assert.Equal(1, manager.LicenseDialogs)
        Dim info As gallelin.pcGuardITContainerInfo.UserControlContainerInfo = ManagerRun.PlugIn(Of gallelin.pcGuardITContainerInfo.UserControlContainerInfo)(frm)
        Dim list As GlacialList = CType(Member(info, "GlacialListControlInfo"), GlacialList)

        Assert.Equal({"3", "5", "8"}, Column(list, 0))
        Assert.Equal({"Drive Checker", "License Client", "Module Information"}, Column(list, 1))
        Assert.Equal({"True", "False", "True"}, Column(list, 4))
        Assert.Equal({"False", "True", "False"}, Column(list, 5))
        Assert.Equal({1, 0, 1}, list.Items.Cast(Of GLItem)().Select(Function(i) i.SubItems(4).ImageIndex).ToArray())

        ' The licence client's row and Refresh License: the host asks for its key again.
        ClickCell(list, 1, 1)
        manager.WhileCancelling(Sub() Invoke(info, "LabelRefreshLicense_Click", Nothing, EventArgs.Empty))
        Assert.Equal(2, manager.LicenseDialogs)
    End Sub

End Class
