' Shows the entries of a chosen Windows event log in a checkable list and keeps per-entry Checked
' and Urgent flags in an XML file for each log, stored beside the application. When a log is
' picked, the saved entries are read into a keyed collection first. The live entries are then
' merged in under the same key, so an event already saved keeps its flags and only its time is
' refreshed. The collection becomes list rows whose subitems 0 and 6 carry the flags, and saving
' compares those checkboxes with the entry held in each row's Tag. A call to
' InitializeControlStyle loads the properties and fills the log selector, and a right mouse press
' over a row shows a details window until the button is released.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.ComponentModel
Imports System.IO
Imports gallelin.pcGuardITCommon
Imports gallelin.UserControlLibrary
Imports GlacialComponents.Controls
Imports System.Management


Public Class UserControlEventLogViewer

    Friend glColDrives As New Collection
    ''' <summary>
    ''' Keyed by GenerateEventLogIndex, it holds one ClassEventLogEntry per distinct event of the
    ''' log being shown; it is replaced with a new collection on each population, and Visual Basic
    ''' Collection keys compare without regard to case.
    ''' </summary>
    Friend glColEventLog As New Collection
    Friend glColFiles As New Collection
    Friend clsProperties As New ClassPcGuardITProperties
    Friend clsWisperer As New ClassWisperStream
    Private frmProgressBar As New FormProgressBar
    ''' <summary>
    ''' A single details window is reused for every right-click; its labels are overwritten each
    ''' time it is shown.
    ''' </summary>
    Friend frmEventLogDetails As New FormEventLogDetails
    Friend pcGuardItResources As System.Resources.ResourceManager
    ''' <summary>
    ''' Switches the fade-in and fade-out of the details window; InitializeControlStyle copies it
    ''' from the shared style.
    ''' </summary>
    Friend bEnhancedGraphics As Boolean = True
    ''' <summary>
    ''' Stays False until the first fill of the log selector is done, so the load triggered by that
    ''' fill runs without the progress window; later selections show it.
    ''' </summary>
    Private _bShowProgressBar As Boolean = False

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'set the version
        Me.Version = Trim(System.Reflection.Assembly.GetExecutingAssembly().FullName.Split(","c)(1).Replace("Version=", ""))

        'define the license requirement
        DefineLicenseRequirement()

    End Sub

    Private Sub DefineLicenseRequirement()
        _clsModuleLicRequirement.ProduktId = "10"
        _clsModuleLicRequirement.VersionMajor = Me.Version.Split(".")(0).ToString
        _clsModuleLicRequirement.VersionMinor = Me.Version.Split(".")(1).ToString
        _clsModuleLicRequirement.ProduktSubId = 1
        _clsModuleLicRequirement.ModuleId = 2
        _clsModuleLicRequirement.LicenseRequired = False
    End Sub

    ''' <summary>
    ''' Applies the shared style and then fills the log selector; nothing in the constructor loads
    ''' properties or lists the logs, so this call is needed before the control shows data. In
    ''' "user" mode the full palette and button images go to the list, buttons, details window and
    ''' progress window. Otherwise only button size and graphics mode are copied and the controls
    ''' keep their own colours.
    ''' </summary>
    Public Function InitializeControlStyle()

        'set the graphic style
        bEnhancedGraphics = UserControlStyle.EnhancedGraphics

        If UserControlStyle.GraphicsMode = "user" Then

            'assign colors
            GlacialListEventLog.HotTrackingColor = UserControlStyle.ColorDark
            GlacialListEventLog.BackColor = UserControlStyle.ColorLight

            'assign colors
            GlacialListEventLog.GridColor = UserControlStyle.ColorMiddle
            GlacialListEventLog.SelectedTextColor = UserControlStyle.ColorLight
            GlacialListEventLog.SelectionColor = UserControlStyle.ColorDark
            GlacialListEventLog.AlternateBackground = UserControlStyle.ColorDark
            GlacialListEventLog.BackgroundImage = UserControlStyle.BgBitmap

            'assign colors
            PanelBottom.BackColor = UserControlStyle.ColorMiddle

            'define buttons
            LabelEventLogSelect.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            LabelEventRefresh.Size = UserControlStyle.ButtonTemplate.Size
            LabelEventRefresh.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            LabelEventRefresh.BackColor = UserControlStyle.ButtonTemplate.BackColor
            LabelEventRefresh.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            LabelEventRefresh.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            LabelEventRefresh.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            LabelEventRefresh.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            'define buttons
            LabelEventSave.Size = UserControlStyle.ButtonTemplate.Size
            LabelEventSave.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            LabelEventSave.BackColor = UserControlStyle.ButtonTemplate.BackColor
            LabelEventSave.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            LabelEventSave.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            LabelEventSave.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            LabelEventSave.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            'defin form appearance 
            frmEventLogDetails.PictureBoxEventLogDetails.Image = UserControlStyle.BgBitmap
            frmEventLogDetails.PanelEventLogDetailsMain.BackColor = UserControlStyle.ColorMiddle
            frmEventLogDetails.LabelEventLogDetailHeader.Image = Nothing
            frmEventLogDetails.LabelEventLogDetailHeader.BackColor = UserControlStyle.ColorLight

            frmEventLogDetails.LabelDateTime.BackColor = UserControlStyle.ColorMiddle
            frmEventLogDetails.LabelSource.BackColor = UserControlStyle.ColorMiddle
            frmEventLogDetails.LabelCategory.BackColor = UserControlStyle.ColorMiddle
            frmEventLogDetails.LabelType.BackColor = UserControlStyle.ColorMiddle
            frmEventLogDetails.LabelEventId.BackColor = UserControlStyle.ColorMiddle
            frmEventLogDetails.LabelUser.BackColor = UserControlStyle.ColorMiddle
            frmEventLogDetails.LabelMachineName.BackColor = UserControlStyle.ColorMiddle
            frmEventLogDetails.LabelMessage.BackColor = UserControlStyle.ColorMiddle

            frmEventLogDetails.LabelDateTimeValue.BackColor = UserControlStyle.ColorMiddleLight
            frmEventLogDetails.LabelSourceValue.BackColor = UserControlStyle.ColorMiddleLight
            frmEventLogDetails.LabelCategoryValue.BackColor = UserControlStyle.ColorMiddleLight
            frmEventLogDetails.LabelTypeValue.BackColor = UserControlStyle.ColorMiddleLight
            frmEventLogDetails.LabelEventIdValue.BackColor = UserControlStyle.ColorMiddleLight
            frmEventLogDetails.LabelUserValue.BackColor = UserControlStyle.ColorMiddleLight
            frmEventLogDetails.LabelMachineNameValue.BackColor = UserControlStyle.ColorMiddleLight
            frmEventLogDetails.LabelMessageValue.BackColor = UserControlStyle.ColorMiddleLight

            'define form frmProgressBar
            frmProgressBar.LabelProgressStatus.BackColor = UserControlStyle.ColorMiddle
            frmProgressBar.LabelProgressStatus.ForeColor = UserControlStyle.ColorLight
            frmProgressBar.PictureBoxBackground.Image = UserControlStyle.BgBitmap

        Else

            'define buttons
            LabelEventRefresh.Size = UserControlStyle.ButtonTemplate.Size
            LabelEventRefresh.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            'define buttons
            LabelEventSave.Size = UserControlStyle.ButtonTemplate.Size
            LabelEventSave.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

        End If

        ' Properties are loaded before the first population because LoadEventLogEntries and
        ' BuildEventLogCollection read the user-name filter setting from them.
        clsProperties.LoadProperties()
        ' The flag is cleared only around the initial fill, so a selection change raised by it
        ' loads the first log without a progress window.
        _bShowProgressBar = False
        PopulateEventLogCombobox()
        _bShowProgressBar = True

    End Function
    ''' <summary>
    ''' Adds the name of every log returned by EventLog.GetEventLogs and makes the first one the
    ''' selector text; existing items are kept, and with no logs Items(0) throws.
    ''' </summary>
    Public Sub PopulateEventLogCombobox()
        Dim EventLogReader As EventLog
        Dim EventLogs() As EventLog

        EventLogs = EventLog.GetEventLogs()
        For Each EventLogReader In EventLogs
            ComboBoxSelectEventlog.Items.Add(EventLogReader.Log.ToString)
        Next
        ComboBoxSelectEventlog.Text = ComboBoxSelectEventlog.Items.Item(0)

    End Sub
    ''' <summary>
    ''' Rebuilds the list for one log in a fixed order: the reader is pointed at the log, the list
    ''' and collection are emptied, saved entries are loaded from the XML file, and then live
    ''' entries are merged in. Loading the file first matters because a live event whose key is
    ''' already present only gets its time updated, so its saved Checked and Urgent flags survive.
    ''' Each row then gets seven subitems, and SaveEventLogEntries relies on the checkbox at 0 and
    ''' the urgent box at 6.
    ''' </summary>
    Public Sub PopulateEventLogList(ByVal strEventLogName As String, Optional ByVal bShowProgressBar As Boolean = False)
        Dim GlacialListItems As GLItem
        Dim CheckedSubItem As GLSubItem
        Dim EntryTypeSubItem As GLSubItem
        Dim SourceSubItem As GLSubItem
        Dim CategorySubItem As GLSubItem
        Dim EventIdSubItem As GLSubItem
        Dim UserSubItem As GLSubItem
        Dim UrgentSubItem As GLSubItem
        Dim strSubItemText As String = ""
        Dim EventLogEntry As ClassEventLogEntry

        'set the eventlog to reader
        EventLogReader.Log = strEventLogName

        'Remove all entries from GlacialListEventLog
        GlacialListEventLog.Items.Clear()

        'Remove all entries from collection
        glColEventLog = New Collection

        'Load eventlogentries
        LoadEventLogEntries()

        'add all current entries if not existant
        BuildEventLogCollection(Me.EventLogReader, False, bShowProgressBar)

        If glColEventLog Is Nothing Then Exit Sub

        For Each EventLogEntry In glColEventLog

            'set the GLItem
            GlacialListItems = New GLItem

            'create the first item and add to the collection
            CheckedSubItem = New GLSubItem
            CheckedSubItem.Checked = EventLogEntry.Checked
            GlacialListItems.SubItems.Add(CheckedSubItem)

            'create second subitem and add to the collection
            EntryTypeSubItem = New GLSubItem
            EntryTypeSubItem.Text = EventLogEntry.EntryType.ToString
            ' The text is the name of the EventLogEntryType value and selects one of five images;
            ' any other text leaves the default image index.
            Select Case EntryTypeSubItem.Text
                Case "Information"
                    EntryTypeSubItem.ImageIndex = 0
                Case "Warning"
                    EntryTypeSubItem.ImageIndex = 1
                Case "Error"
                    EntryTypeSubItem.ImageIndex = 2
                Case "SuccessAudit"
                    EntryTypeSubItem.ImageIndex = 3
                Case "FailureAudit"
                    EntryTypeSubItem.ImageIndex = 4
            End Select

            GlacialListItems.SubItems.Add(EntryTypeSubItem)

            'create second subitem and add to the collection
            SourceSubItem = New GLSubItem
            SourceSubItem.Text = EventLogEntry.Source
            GlacialListItems.SubItems.Add(SourceSubItem)

            'create thrird subitem and add to the collection
            CategorySubItem = New GLSubItem
            strSubItemText = EventLogEntry.Category
            ' A category of "(0)" is shown as "---"; only the displayed text changes, and the
            ' entry keeps "(0)".
            If strSubItemText = "(0)" Then strSubItemText = "---"
            CategorySubItem.Text = strSubItemText
            GlacialListItems.SubItems.Add(CategorySubItem)

            'create fourth subitem and add to the collection
            EventIdSubItem = New GLSubItem
            EventIdSubItem.Text = EventLogEntry.EventID
            GlacialListItems.SubItems.Add(EventIdSubItem)

            'create five subitem and add to the collection
            UserSubItem = New GLSubItem
            strSubItemText = EventLogEntry.UserName
            ' In Visual Basic a string compared with Nothing is also equal when it is empty, so
            ' both a missing and an empty user name display as "---".
            If strSubItemText = Nothing Then strSubItemText = "---"
            UserSubItem.Text = strSubItemText
            GlacialListItems.SubItems.Add(UserSubItem)

            'create six subitem and add to the collection
            UrgentSubItem = New GLSubItem
            UrgentSubItem.Checked = EventLogEntry.Urgent
            GlacialListItems.SubItems.Add(UrgentSubItem)
            ' The Tag keeps the entry object holding the flags as last loaded or saved;
            ' SaveEventLogEntries compares the checkboxes against it to detect changes.
            GlacialListItems.Tag = EventLogEntry

            'add the glacialitem to the list
            GlacialListEventLog.Items.Add(GlacialListItems)

        Next

        'refresh the list
        GlacialListEventLog.EndUpdate()

        ''refresh the list
        GlacialListEventLog.Refresh()
        GlacialListEventLog.Focus()

    End Sub

    ''' <summary>
    ''' Merges every entry of the reader's log into glColEventLog and adds a new ClassEventLogEntry
    ''' only when its key is not yet present. A present key just takes the entry's TimeGenerated, so
    ''' events sharing type, source, category, ID and, when that setting is on, user collapse into
    ''' one row showing the time of the last one enumerated. Any exception while enumerating ends
    ''' the loop silently and keeps what was merged so far.
    ''' </summary>
    Public Sub BuildEventLogCollection(ByRef EventLogReader As EventLog, Optional ByVal bAllowDuplicate As Boolean = False, Optional ByVal bShowProgressbar As Boolean = False)

        Dim intCounter As Integer = 0
        Dim strEventLogIndex As String = ""
        Dim bUseUserNameForEventLogFilter As Boolean = clsProperties.UserNameForEventLogFilter

        ' The progress window is centred over the control: for a 600 pixel wide control and a 200
        ' pixel wide window, Left is the screen X plus 300 minus 100.
        If bShowProgressbar = True Then
            frmProgressBar.ProgressBarSmall.Minimum = 0
            frmProgressBar.ProgressBarSmall.Maximum = EventLogReader.Entries.Count
            frmProgressBar.ProgressBarSmall.Value = 0

            'set the X/Y ratio
            Dim ControlLocation As Point = New Point(Me.Left, Me.Top)
            ControlLocation = Me.PointToScreen(ControlLocation)

            'set the location for the info windows
            frmProgressBar.Top = ControlLocation.Y + (Me.Height \ 2) - (frmProgressBar.Height \ 2)
            frmProgressBar.Left = ControlLocation.X + (Me.Width \ 2) - (frmProgressBar.Width \ 2)
            frmProgressBar.Show()
            frmProgressBar.Refresh()

        End If

        Try
            Dim EventLogEntry As System.Diagnostics.EventLogEntry
            Dim ClassEventLogEntry As ClassEventLogEntry

            For Each EventLogEntry In EventLogReader.Entries

                'generate an eventlog index
                strEventLogIndex = GenerateEventLogIndex(EventLogEntry, bUseUserNameForEventLogFilter)
                Try
                    'Does this event already exist?
                    glColEventLog.Item(strEventLogIndex).DateTime = EventLogEntry.TimeGenerated.ToString

                    'add if not
                Catch
                    'add the item
                    ClassEventLogEntry = AddEventLogEntry(EventLogEntry)
                    glColEventLog.Add(ClassEventLogEntry, strEventLogIndex)
                End Try

                'add stuff
                If bShowProgressbar = True Then
                    intCounter += 1
                    ' The bar moves only every 20 entries to limit repaints; with 45 entries it
                    ' shows 20 and then 40 before it is hidden.
                    If intCounter Mod 20 = 0 Then
                        frmProgressBar.ProgressBarSmall.Value = intCounter
                        frmProgressBar.ProgressBarSmall.Refresh()
                    End If

                End If

            Next
        Catch
        End Try

        'refresh the list
        If bShowProgressbar = True Then
            ' This check sits after the outer Try, so the window is hidden even when enumeration
            ' failed.
            frmProgressBar.Hide()
        End If

    End Sub
    ''' <summary>
    ''' Scans every subitem of the row, clears the selection of each selected one, and returns the
    ''' index of the last selected subitem. It returns -1 when the row is Nothing or nothing is
    ''' selected. The result is also shown in a message box before it is returned.
    ''' </summary>
    Public Function GlacialListCheckSelectedItem(ByVal GlItem As GLItem) As Integer


        Dim intReturnValue As Integer = -1
        Dim intCounter As Integer = 0

        Try

            If IsNothing(GlItem) = True Then

                'nothing selected
                intReturnValue = -1

            Else

                'show all subitems
                For intCounter = 0 To GlItem.SubItems.Count - 1

                    'investigate the subitem
                    If GlItem.SubItems.Item(intCounter).Selected = True Then
                        intReturnValue = intCounter
                        GlItem.SubItems.Item(intCounter).Selected = False
                    End If
                Next

            End If

            MessageBox.Show(intReturnValue.ToString)

        Catch ex As Exception
            'nothing found
        End Try

        Return (intReturnValue)

    End Function
    ''' <summary>
    ''' Normalises each row's checkboxes, then writes the XML for the current log only when at least
    ''' one row differs from its Tag. A row is written only when it is unchecked or urgent; because
    ''' new live entries start checked, the file holds just the entries a user changed. Saved
    ''' entries are in the list through LoadEventLogEntries, so rewriting the whole file from the
    ''' list keeps them.
    ''' </summary>
    Public Function SaveEventLogEntries(ByRef AllGLItems As GLItemCollection)

        Dim GLItem As GLItem
        Dim DataSet As DataSet = New DataSet
        Dim DataRow As DataRow
        Dim bFileNeedsToBeWritten As Boolean = False
        Dim EventLogEntry As ClassEventLogEntry

        'load the schema
        DataSet.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.EventLogConfiguration.xsd")

        For Each GLItem In AllGLItems
            Try
                ' A row counts as changed when its Checked or Urgent box differs from the Tag; the
                ' branches below make sure a changed row does not end up urgent but unchecked.
                If Not GLItem.SubItems.Item(0).Checked = GLItem.Tag.Checked Or
                Not GLItem.SubItems.Item(6).Checked = GLItem.Tag.Urgent Then

                    'set filestate
                    If Not GLItem.SubItems.Item(0).Checked = GLItem.Tag.Checked And
                    Not GLItem.SubItems.Item(6).Checked = GLItem.Tag.Urgent Then
                        ' Both boxes changed: if Checked is now off, Urgent is cleared, so
                        ' unticking Checked and ticking Urgent together ends with both off.
                        If GLItem.SubItems.Item(0).Checked = False Then
                            GLItem.SubItems.Item(6).Checked = False
                        End If
                    ElseIf GLItem.SubItems.Item(0).Checked <> GLItem.Tag.Checked Then

                        'urgent but not checked? -> reset the value
                        If GLItem.SubItems.Item(6).Checked = True And GLItem.SubItems.Item(0).Checked = False Then
                            ' Only Checked changed: unticking it on an urgent row clears Urgent as
                            ' well.
                            GLItem.SubItems.Item(6).Checked = False
                        End If

                    Else

                        'urgent but not checked, than check dependent checkbox
                        If GLItem.SubItems.Item(6).Checked = True And GLItem.SubItems.Item(0).Checked = False Then
                            ' Only Urgent changed: ticking it on an unchecked row ticks Checked
                            ' too, so Tag Checked False and Urgent False with Urgent ticked ends
                            ' with both on.
                            GLItem.SubItems.Item(0).Checked = True
                        End If
                    End If

                    'file needs to be rewritten
                    bFileNeedsToBeWritten = True
                End If

            Catch ex As Exception
                'don't you worry .. its something we just have to live with
            End Try

            'store unchecked entries
            If Not GLItem.SubItems.Item(0).Checked = True Or GLItem.SubItems.Item(6).Checked = True Then

                'set the datarow
                EventLogEntry = GLItem.Tag
                ' Reached when Checked is off or Urgent is on, because Not binds looser than "=";
                ' a row that is checked and not urgent is left out of the file.
                DataRow = DataSet.Tables.Item(0).NewRow

                DataRow.Item("EntryType") = EventLogEntry.EntryType
                DataRow.Item("DateTime") = EventLogEntry.DateTime
                DataRow.Item("Source") = EventLogEntry.Source
                DataRow.Item("Category") = EventLogEntry.Category
                DataRow.Item("EventID") = EventLogEntry.EventID
                DataRow.Item("UserName") = EventLogEntry.UserName
                DataRow.Item("MachineName") = EventLogEntry.MachineName
                ' The flags come from the checkboxes rather than the Tag, because the Tag is only
                ' updated after a successful write.
                DataRow.Item("Checked") = GLItem.SubItems.Item(0).Checked.ToString
                DataRow.Item("Message") = EventLogEntry.Message
                DataRow.Item("Urgent") = GLItem.SubItems.Item(6).Checked.ToString

                'refresh the list
                DataSet.Tables.Item(0).Rows.Add(DataRow)

            End If

        Next

        'save the DataSet
        If bFileNeedsToBeWritten = True Then
            Try
                ' The file name includes the reader's current log name, so each log has its own
                ' file, and each save replaces the whole file.
                DataSet.WriteXml(Application.StartupPath & "\pcGuardIT.EventLogConfiguration." & EventLogReader.Log.ToString & ".xml")
                ' Runs only when WriteXml did not throw: the Tags now hold the saved state, so the
                ' next save compares against it. After a failed write the next save writes again.
                For Each GLItem In AllGLItems
                    GLItem.Tag.Checked = GLItem.SubItems.Item(0).Checked
                    GLItem.Tag.Urgent = GLItem.SubItems.Item(6).Checked
                Next
                ClassCommon.CreateConfigChangedLogfile(False)
            Catch ex As Exception

            End Try
        End If

    End Function
    ''' <summary>
    ''' Reads the current log's XML file into glColEventLog, using the schema for the table layout;
    ''' a missing or unreadable file is ignored and leaves the table empty. A row whose key is
    ''' already in the collection is skipped, so within one file the first row for a key wins. It
    ''' depends on the reader's Log being set and the collection being emptied first, as
    ''' PopulateEventLogList does.
    ''' </summary>
    Public Sub LoadEventLogEntries()

        Dim DataSet As DataSet = New DataSet
        Dim ClassEventLogEntry As ClassEventLogEntry
        Dim intCount As Integer = 0
        Dim strEventLogIndex As String = ""
        Dim bUseUserNameForEventLogFilter As Boolean = clsProperties.UserNameForEventLogFilter

        Try

            'load the schema
            DataSet.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.EventLogConfiguration.xsd")

            'read the textdatas
            Try
                DataSet.ReadXml(Application.StartupPath & "\pcGuardIT.EventLogConfiguration." & EventLogReader.Log.ToString & ".xml")
            Catch ex As Exception

            End Try

            For intCount = 0 To DataSet.Tables(0).Rows.Count() - 1
                ' A row with an empty or badly typed column is skipped, and the later rows still load.
                Try
                ClassEventLogEntry = New ClassEventLogEntry
                ClassEventLogEntry.EntryType = DataSet.Tables(0).Rows(intCount).Item("EntryType")
                ClassEventLogEntry.DateTime = DataSet.Tables(0).Rows(intCount).Item("DateTime")
                ClassEventLogEntry.Source = DataSet.Tables(0).Rows(intCount).Item("Source")
                ClassEventLogEntry.Category = DataSet.Tables(0).Rows(intCount).Item("Category")
                ClassEventLogEntry.EventID = DataSet.Tables(0).Rows(intCount).Item("EventID")
                ClassEventLogEntry.UserName = DataSet.Tables(0).Rows(intCount).Item("UserName")
                ClassEventLogEntry.MachineName = DataSet.Tables(0).Rows(intCount).Item("MachineName")
                ClassEventLogEntry.Checked = DataSet.Tables(0).Rows(intCount).Item("Checked")
                ClassEventLogEntry.Message = DataSet.Tables(0).Rows(intCount).Item("Message")
                Try
                    ' Urgent is read in its own Try, so a row with a missing or unusable Urgent
                    ' value still loads and keeps the entry's default Urgent.
                    ClassEventLogEntry.Urgent = DataSet.Tables(0).Rows(intCount).Item("Urgent")
                Catch
                End Try

                'generate an eventlog index
                strEventLogIndex = GenerateEventLogIndex(ClassEventLogEntry, bUseUserNameForEventLogFilter)

                Dim TestEntry As ClassEventLogEntry
                Try
                    'check for existant entry
                    TestEntry = glColEventLog.Item(strEventLogIndex)
                Catch
                    glColEventLog.Add(ClassEventLogEntry, strEventLogIndex)
                End Try

                Catch
                End Try
            Next
            DataSet.Dispose()
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Reloads the list for the chosen log; the progress window is used only after
    ''' InitializeControlStyle has finished its first fill.
    ''' </summary>
    Private Sub ComboBoxSelectEventlog_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxSelectEventlog.SelectedIndexChanged

        If _bShowProgressBar = True Then
            PopulateEventLogList(ComboBoxSelectEventlog.SelectedItem.ToString, True)
        Else
            PopulateEventLogList(ComboBoxSelectEventlog.SelectedItem.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Fills the shared details window from the row under the mouse and shows it near the pointer.
    ''' Any exception, for example while reading the row under the point, ends the method in the
    ''' Catch without showing anything.
    ''' </summary>
    Public Sub ShowToolTipForEventLog(ByVal _mouseEventArgs As System.Windows.Forms.MouseEventArgs)

        Try
            Dim strEventLogDetailsMessage As String = ""
            Dim _ClassEventLogEntry As ClassEventLogEntry
            Dim dblOpacity As Double = 0
            Dim intPointX As Integer
            Dim intPointY As Integer

            'get the X and Y values
            Dim ControlLocation As Point = New Point(Me.Left, Me.Top)
            ControlLocation = Me.PointToScreen(ControlLocation)

            ' The window is placed 16 pixels right of the pointer and 16 pixels above it, in
            ' screen coordinates.
            intPointX = ControlLocation.X + _mouseEventArgs.X + 16
            intPointY = ControlLocation.Y + _mouseEventArgs.Y - 16

            _ClassEventLogEntry = GlacialListEventLog.GetItemAt(_mouseEventArgs.X, _mouseEventArgs.Y).Tag

            'build the string
            strEventLogDetailsMessage = _ClassEventLogEntry.Message.ToString
            ' Tabs are removed and each doubled line break becomes one; Replace does not rescan
            ' its own output, so three line breaks in a row become two.
            strEventLogDetailsMessage = Replace(strEventLogDetailsMessage, Chr(9), "")
            strEventLogDetailsMessage = Replace(strEventLogDetailsMessage, vbCr & Chr(10) & vbCr & Chr(10), vbCr & Chr(10))

            'build the string
            frmEventLogDetails.LabelCategoryValue.Text = _ClassEventLogEntry.Category
            frmEventLogDetails.LabelDateTimeValue.Text = _ClassEventLogEntry.DateTime
            frmEventLogDetails.LabelEventIdValue.Text = _ClassEventLogEntry.EventID
            frmEventLogDetails.LabelMessageValue.Text = strEventLogDetailsMessage
            frmEventLogDetails.LabelSourceValue.Text = _ClassEventLogEntry.Source
            frmEventLogDetails.LabelTypeValue.Text = _ClassEventLogEntry.EntryType
            frmEventLogDetails.LabelUserValue.Text = _ClassEventLogEntry.UserName
            frmEventLogDetails.LabelMachineNameValue.Text = _ClassEventLogEntry.MachineName

            'adjust the window to the screen
            If intPointX + frmEventLogDetails.Width > Screen.PrimaryScreen.WorkingArea.Width Then
                intPointX = Screen.PrimaryScreen.WorkingArea.Width - frmEventLogDetails.Width
            End If
            If intPointY + frmEventLogDetails.Height > Screen.PrimaryScreen.WorkingArea.Height Then
                intPointY = Screen.PrimaryScreen.WorkingArea.Height - frmEventLogDetails.Height
            End If

            frmEventLogDetails.Top = intPointY
            frmEventLogDetails.Left = intPointX
            frmEventLogDetails.Refresh()
            ' Opacity is set to zero before Show so the window does not appear at full strength
            ' before the fade; the loop then raises it in steps of 0.2 with a repaint at each
            ' step.
            frmEventLogDetails.Opacity = 0
            frmEventLogDetails.Show()

            If bEnhancedGraphics Then
                For dblOpacity = 0.0 To 1.0 Step 0.2
                    frmEventLogDetails.Opacity = dblOpacity
                    frmEventLogDetails.Refresh()
                Next
            Else
                frmEventLogDetails.Opacity = 1.0
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Only the right button shows details, and MouseUp hides them, so the window stays up only
    ''' while the button is held.
    ''' </summary>
    Private Sub GlacialListEventLog_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GlacialListEventLog.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ShowToolTipForEventLog(e)
        End If

    End Sub

    ''' <summary>
    ''' Releasing any button hides a visible details window, fading it out in steps of 0.2 when
    ''' enhanced graphics are on.
    ''' </summary>
    Private Sub GlacialListEventLog_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GlacialListEventLog.MouseUp

        Dim dblOpacity As Double = 0.0

        If frmEventLogDetails.Visible = True Then
            If bEnhancedGraphics = True Then
                For dblOpacity = 1 To 0 Step -0.2
                    frmEventLogDetails.Opacity = dblOpacity
                    frmEventLogDetails.Refresh()
                Next
            End If
            frmEventLogDetails.Hide()
        End If

    End Sub
    ''' <summary>
    ''' Copies a live entry into a new ClassEventLogEntry, turning each field into text. Category
    ''' and user name are copied only when not empty, because a comparison with Nothing also matches
    ''' ""; otherwise the new object keeps its own values. Checked starts True, which
    ''' SaveEventLogEntries treats as nothing to store.
    ''' </summary>
    Public Function AddEventLogEntry(ByRef _EventLogEntry As System.Diagnostics.EventLogEntry) As ClassEventLogEntry

        Dim NewEventLogEntry As New ClassEventLogEntry

        'add the item
        If _EventLogEntry.Category <> Nothing Then NewEventLogEntry.Category = _EventLogEntry.Category
        NewEventLogEntry.DateTime = _EventLogEntry.TimeGenerated.ToString
        NewEventLogEntry.EntryType = _EventLogEntry.EntryType.ToString
        NewEventLogEntry.EventID = _EventLogEntry.EventID.ToString
        NewEventLogEntry.Source = _EventLogEntry.Source
        NewEventLogEntry.MachineName = _EventLogEntry.MachineName
        If _EventLogEntry.UserName <> Nothing Then NewEventLogEntry.UserName = _EventLogEntry.UserName

        'Do not check the event
        NewEventLogEntry.Checked = True
        NewEventLogEntry.Message = _EventLogEntry.Message

        'return the value
        Return NewEventLogEntry

    End Function
    ''' <summary>
    ''' Builds the collection key for a saved entry by appending type, source, category and event ID
    ''' with no separator, plus the user name when that setting is on, and skips empty parts. It has
    ''' to produce the same key as the live-entry overload, or a saved entry and its live event
    ''' would show as two rows. For example, "Information", "MyApp", "(0)" and "1000" give
    ''' "InformationMyApp(0)1000".
    ''' </summary>
    Friend Function GenerateEventLogIndex(ByRef _EventLogEntry As ClassEventLogEntry, ByVal _UseUserNameForEventLogFilter As Boolean) As String

        Dim strEventIndex As New StringBuilder(_EventLogEntry.EntryType.ToString)

        If _EventLogEntry.Source <> Nothing Then strEventIndex.Append(_EventLogEntry.Source)
        If _EventLogEntry.Category <> Nothing Then strEventIndex.Append(_EventLogEntry.Category.ToString)
        If _EventLogEntry.EventID <> Nothing Then strEventIndex.Append(_EventLogEntry.EventID.ToString)

        'add the username if it needs to be done
        If _UseUserNameForEventLogFilter = True AndAlso _EventLogEntry.UserName <> Nothing Then strEventIndex.Append(_EventLogEntry.UserName)

        Return strEventIndex.ToString

    End Function
    ''' <summary>
    ''' Takes the same parts in the same order as the saved-entry overload; appending an empty or
    ''' Nothing string to a StringBuilder adds nothing, so both overloads agree for the same event.
    ''' With the user-name setting on, the same event from two users gives two keys and two rows.
    ''' </summary>
    Friend Function GenerateEventLogIndex(ByRef _EventLogEntry As System.Diagnostics.EventLogEntry, ByVal _UseUserNameForEventLogFilter As Boolean) As String

        Dim strEventIndex As New StringBuilder(_EventLogEntry.EntryType.ToString)

        strEventIndex.Append(_EventLogEntry.Source)
        strEventIndex.Append(_EventLogEntry.Category.ToString)
        strEventIndex.Append(_EventLogEntry.EventID.ToString)

        'add the username if it needs to be done
        If _UseUserNameForEventLogFilter = True Then strEventIndex.Append(_EventLogEntry.UserName)

        Return strEventIndex.ToString

    End Function
    ''' <summary>
    ''' The button is repainted first so its pressed look appears before the reload, which runs on
    ''' the UI thread inside this handler.
    ''' </summary>
    Private Sub LabelEventRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelEventRefresh.Click

        'refresh the button
        LabelEventRefresh.Refresh()
        PopulateEventLogList(ComboBoxSelectEventlog.SelectedItem.ToString, True)

    End Sub
    ''' <summary>
    ''' Any failure while saving is swallowed, so the user gets no message when the file cannot be
    ''' written.
    ''' </summary>
    Private Sub LabelEventSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelEventSave.Click

        'refresh the button
        LabelEventSave.Refresh()
        Try
            'Save the eventlog configuration
            SaveEventLogEntries(GlacialListEventLog.Items)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Focus that reaches the control is passed on to the list so keyboard input goes straight to
    ''' the rows.
    ''' </summary>
    Private Sub UserControlEventLogViewer_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.GotFocus

        GlacialListEventLog.Focus()

    End Sub

    ''' <summary>
    ''' Becoming visible also hands focus to the list, for the same reason as GotFocus.
    ''' </summary>
    Private Sub UserControlEventLogViewer_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged

        If Me.Visible = True Then
            GlacialListEventLog.Focus()
        End If

    End Sub

End Class
