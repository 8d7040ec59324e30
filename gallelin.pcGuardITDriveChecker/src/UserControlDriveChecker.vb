' A user control shows the machine's drives in a checkable grid and saves which ones are checked.
' InitializeControlStyle applies the host's style, creates the resource manager, then builds the
' drive collection (WMI data merged with stored entries) and fills the grid; the refresh button
' repeats those last two steps. The grid and glColDrives share state: a click copies each row's
' checkbox into the collection entry looked up by its drive ID text, and Save hands that
' collection to ClassCommon. PopulateDriveList reads pcGuardItResources, so InitializeControlStyle
' has to run before it.
Imports System.Resources

Imports gallelin.UserControlLibrary
Imports GlacialComponents.Controls

Imports gallelin.pcGuardITCommon

Public Class UserControlDriveChecker
    Inherits UserControlLibrary.UserControlTemplate

#Region "local Variables"
    ''' <summary>
    ''' Stays Nothing until InitializeControlStyle creates it, and PopulateDriveList calls GetString
    ''' on it for every row.
    ''' </summary>
    Friend pcGuardItResources As ResourceManager
    Friend bEnhancedGraphics As Boolean = True

    ''' <summary>
    ''' Holds ClassDrivesEntry objects. BuildDrivesCollection assigns a new collection rather than
    ''' clearing this one, so it is only current after a rebuild.
    ''' </summary>
    Friend glColDrives As New Collection
#End Region

#Region "Constructor / LoadUserControl"
    '-------- Constructor --------
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Version = Trim(Reflection.Assembly.GetExecutingAssembly.FullName.Split(",")(1).Replace("Version=", ""))

        ' Has to follow the Version assignment, because the license data is split out of that
        ' string.
        DefineLicenseRequirement()
    End Sub
#End Region

#Region "Initialize User Control"
    Private Sub DefineLicenseRequirement()
        _clsModuleLicRequirement.ProduktId = "10"
        _clsModuleLicRequirement.VersionMajor = Version.Split(".")(0).ToString
        _clsModuleLicRequirement.VersionMinor = Version.Split(".")(1).ToString
        _clsModuleLicRequirement.ProduktSubId = 1
        _clsModuleLicRequirement.ModuleId = 3
        _clsModuleLicRequirement.LicenseRequired = False
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Nothing. The order matters: the style first,
    ''' then the resource manager, then the data, since populating the grid needs the resources.
    ''' </summary>
    Public Function InitializeControlStyle()
        bEnhancedGraphics = UserControlStyle.EnhancedGraphics
        ' Only the "user" mode copies colours, background and button images. Any other mode sets
        ' just the button size and graphics mode and leaves the grid's colours as they are.
        If UserControlStyle.GraphicsMode = "user" Then
            GlacialListDrives.HotTrackingColor = UserControlStyle.ColorDark
            GlacialListDrives.BackColor = UserControlStyle.ColorLight
            GlacialListDrives.GridColor = UserControlStyle.ColorMiddle
            GlacialListDrives.SelectedTextColor = UserControlStyle.ColorLight
            GlacialListDrives.SelectionColor = UserControlStyle.ColorDark
            GlacialListDrives.AlternateBackground = UserControlStyle.ColorDark
            GlacialListDrives.BackgroundImage = UserControlStyle.BgBitmap

            PanelBottom.BackColor = UserControlStyle.ColorMiddle
            LabelDrivesRefresh.Size = UserControlStyle.ButtonTemplate.Size
            LabelDrivesRefresh.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            LabelDrivesRefresh.BackColor = UserControlStyle.ButtonTemplate.BackColor
            LabelDrivesRefresh.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            LabelDrivesRefresh.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            LabelDrivesRefresh.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed

            LabelDrivesSave.Size = UserControlStyle.ButtonTemplate.Size
            LabelDrivesSave.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            LabelDrivesSave.BackColor = UserControlStyle.ButtonTemplate.BackColor
            LabelDrivesSave.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            LabelDrivesSave.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            LabelDrivesSave.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
        Else
            LabelDrivesRefresh.Size = UserControlStyle.ButtonTemplate.Size
            LabelDrivesRefresh.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            LabelDrivesSave.Size = UserControlStyle.ButtonTemplate.Size
            LabelDrivesSave.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode
        End If

        ' The base name has to match the embedded resource's name. If it doesn't, the failure
        ' shows up later, when GetString throws during PopulateDriveList.
        pcGuardItResources = New ResourceManager("gallelin.pcGuardITDriveChecker.ResourceUserControlDriveChecker", GetType(UserControlDriveChecker).Assembly)

        BuildDrivesCollection()
        PopulateDriveList()
    End Function

    ''' <summary>
    ''' Rebuilds the collection from WMI and the stored entries, then redraws every row.
    ''' </summary>
    Private Sub LabelDrivesRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDrivesRefresh.Click
        BuildDrivesCollection()
        PopulateDriveList()
    End Sub

    Private Sub LabelDrivesSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDrivesSave.Click
        ' Persists the whole collection, including the check states that the grid click handler
        ' copied into it.
        ClassCommon.SaveDriveEntries(glColDrives)
        ClassCommon.CreateConfigChangedLogfile(False)
    End Sub

    Private Sub GlacialListDrives_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GlacialListDrives.Click
        Try
            ' Syncs every row, not just the one clicked. Column 1 holds the drive ID used as the
            ' lookup key and column 0 holds the checkbox. The inner Try skips a row whose ID isn't
            ' found, so the remaining rows still sync.
            For Each item As GLItem In GlacialListDrives.Items
                Try
                    glColDrives(item.SubItems(1).Text).checked = item.SubItems(0).Checked
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    Public Sub PopulateDriveList(Optional ByVal bShowProgressBar As Boolean = False)
        Dim entry As ClassDrivesEntry

        ' Cleared before the Nothing check, so a missing collection leaves an empty grid.
        GlacialListDrives.Items.Clear()

        If glColDrives Is Nothing Then Exit Sub

        ' Subitems are added in a fixed order: check state, drive ID, type, description, capacity,
        ' free space. The click handler depends on positions 0 and 1.
        For Each entry In glColDrives
            Dim itemDrives As New GLItem
            Dim itemCheckState As New GLSubItem
            Dim itemDriveID As New GLSubItem
            Dim itemDriveType As New GLSubItem
            Dim itemDriveDescription As New GLSubItem
            Dim itemDriveCapacity As New GLSubItem
            Dim itemDriveFreespace As New GLSubItem

            itemCheckState.Checked = entry.Checked
            itemDrives.SubItems.Add(itemCheckState)

            itemDriveID.Text = entry.DriveID
            itemDrives.SubItems.Add(itemDriveID)

            itemDriveType.Text = entry.DriveType
            Try
                ' The numeric type code doubles as the image index, e.g. "3" uses image 3. Text
                ' that isn't numeric falls back to image 0.
                itemDriveType.ImageIndex = CInt(itemDriveType.Text)
            Catch ex As Exception
                itemDriveType.ImageIndex = 0
            End Try

            ' Replaces the code with a localized caption. Codes outside 0–6 get the "Unknown"
            ' caption. For "4" (network drive) the entry's description is also replaced with its
            ' provider name before it is displayed.
            Select Case itemDriveType.Text
                Case "0"
                    itemDriveType.Text = pcGuardItResources.GetString("DriveType.Unknown")
                Case "1"
                    itemDriveType.Text = pcGuardItResources.GetString("DriveType.NoRootDirectory")
                Case "2"
                    itemDriveType.Text = pcGuardItResources.GetString("DriveType.RemovableDisk")
                Case "3"
                    itemDriveType.Text = pcGuardItResources.GetString("DriveType.LocalDisk")
                Case "4"
                    itemDriveType.Text = pcGuardItResources.GetString("DriveType.NetworkDrive")
                    entry.DriveDescription = entry.DriveProviderName
                Case "5"
                    itemDriveType.Text = pcGuardItResources.GetString("DriveType.CompactDisc")
                Case "6"
                    itemDriveType.Text = pcGuardItResources.GetString("DriveType.RamDisc")
                Case Else
                    itemDriveType.Text = pcGuardItResources.GetString("DriveType.Unknown")
            End Select
            itemDrives.SubItems.Add(itemDriveType)

            itemDriveDescription.Text = entry.DriveDescription
            itemDrives.SubItems.Add(itemDriveDescription)

            itemDriveCapacity.Text = entry.DriveSize
            itemDrives.SubItems.Add(itemDriveCapacity)

            itemDriveFreespace.Text = entry.DriveFreeSpace
            itemDrives.SubItems.Add(itemDriveFreespace)

            ' Keeps a reference to the source entry on the row.
            itemDrives.Tag = entry

            ' Entries not flagged as present are drawn in dark red, which sets them apart from
            ' drives that are currently available.
            If Not entry.DrivePresent Then itemDrives.ForeColor = Color.DarkRed

            GlacialListDrives.Items.Add(itemDrives)
        Next

        GlacialListDrives.EndUpdate()

        GlacialListDrives.Refresh()
        GlacialListDrives.Focus()
    End Sub

    Public Sub BuildDrivesCollection(Optional ByVal bAllowDuplicate As Boolean = False, Optional ByVal bShowProgressbar As Boolean = False)
        Try
            Dim wmi As New ClassWMI(True, True, True, False)

            ' Replaces the collection with fresh WMI data before the saved entries are merged in.
            glColDrives = wmi.DriveInformation

            'now merge the two collections
            ClassCommon.LoadDriveEntries(glColDrives, True)
        Catch ex As Exception
            ' Without this machine's drives the saved ones are still listed, so a Save keeps them.
            glColDrives = New Collection
            ClassCommon.LoadDriveEntries(glColDrives, True)
        End Try

    End Sub
#End Region

End Class
