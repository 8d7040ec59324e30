' Shows a grid of files to watch, one row per file with a check box, the path, size, last write
' time, attributes and an activity type, and lets the user add, remove, reload and save these
' entries. PopulateFileList loads entries through ClassCommon.LoadFileEntries into glColFiles and
' builds each row with funcAddSingleFileEntryToGlacialList. Saving runs the other way:
' GenerateFileCollectionFromGlacialList rebuilds glColFiles from the rows, reading them by fixed
' column index, before ClassCommon stores it and writes a config-changed log.
' InitializeControlStyle must run before rows are built, because it creates the resource manager
' that supplies the localized activity text, and it then performs the first load itself.
Imports GlacialComponents.Controls.GlacialList
Imports System.Resources
Imports GlacialComponents.Controls
Imports System.Security.Cryptography
Imports System.IO
Imports gallelin.UserControlLibrary.ImageButton
Imports gallelin.pcGuardITCommon


Public Class UserControlFileChecker

    ''' <summary>
    ''' Holds the localized activity names. It stays Nothing until InitializeControlStyle creates
    ''' it, and both row building and the activity combo box read from it.
    ''' </summary>
    Friend pcGuardItResources As System.Resources.ResourceManager
    Friend bEnhancedGraphics As Boolean = True
    ''' <summary>
    ''' Holds ClassFilesEntry objects. Each load and each save replaces it with a new Collection, so
    ''' it only matches the grid right after one of those steps.
    ''' </summary>
    Friend glColFiles As New Collection


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Version = Trim(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(",")(1).Replace("Version=", ""))

        DefineLicenseRequirement()

    End Sub

    Private Sub DefineLicenseRequirement()

        _clsModuleLicRequirement.ProduktId = "10"
        _clsModuleLicRequirement.VersionMajor = Version.Split(".")(0).ToString()
        _clsModuleLicRequirement.VersionMinor = Version.Split(".")(1).ToString()
        _clsModuleLicRequirement.ProduktSubId = 1
        _clsModuleLicRequirement.ModuleId = 4
        _clsModuleLicRequirement.LicenseRequired = False

    End Sub


    Public Function InitializeControlStyle()

        bEnhancedGraphics = UserControlStyle.EnhancedGraphics

        ' In "user" mode the list colours, background image and all four buttons take the full
        ' template. Any other mode copies only size and graphics mode to the buttons.
        If UserControlStyle.GraphicsMode = "user" Then
            'Ovveride Glacial Standard Layout
            Me.GlacialListFiles.HotTrackingColor = UserControlStyle.ColorDark
            Me.GlacialListFiles.BackColor = UserControlStyle.ColorLight
            Me.GlacialListFiles.GridColor = UserControlStyle.ColorMiddle
            Me.GlacialListFiles.SelectedTextColor = UserControlStyle.ColorLight
            Me.GlacialListFiles.SelectionColor = UserControlStyle.ColorDark
            Me.GlacialListFiles.AlternateBackground = UserControlStyle.ColorDark
            Me.GlacialListFiles.BackgroundImage = UserControlStyle.BgBitmap

            Me.PanelBottom.BackColor = UserControlStyle.ColorMiddle

            Me.LabelFilesRefresh.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelFilesRefresh.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            Me.LabelFilesRefresh.BackColor = UserControlStyle.ButtonTemplate.BackColor
            Me.LabelFilesRefresh.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            Me.LabelFilesRefresh.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            Me.LabelFilesRefresh.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            Me.LabelFilesRefresh.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            Me.LabelFilesSave.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelFilesSave.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            Me.LabelFilesSave.BackColor = UserControlStyle.ButtonTemplate.BackColor
            Me.LabelFilesSave.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            Me.LabelFilesSave.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            Me.LabelFilesSave.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            Me.LabelFilesSave.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            Me.LabelAddEntry.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelAddEntry.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            Me.LabelAddEntry.BackColor = UserControlStyle.ButtonTemplate.BackColor
            Me.LabelAddEntry.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            Me.LabelAddEntry.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            Me.LabelAddEntry.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            Me.LabelAddEntry.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            Me.LabelDeleteEntry.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelDeleteEntry.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            Me.LabelDeleteEntry.BackColor = UserControlStyle.ButtonTemplate.BackColor
            Me.LabelDeleteEntry.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            Me.LabelDeleteEntry.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            Me.LabelDeleteEntry.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            Me.LabelDeleteEntry.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode
        Else
            Me.LabelFilesRefresh.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelFilesRefresh.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            Me.LabelFilesSave.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelFilesSave.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            Me.LabelAddEntry.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelAddEntry.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            Me.LabelDeleteEntry.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelDeleteEntry.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode
        End If

        ' Created before PopulateFileList below, because building each row calls GetString on this
        ' manager for the activity column.
        pcGuardItResources = New System.Resources.ResourceManager("gallelin.pcGuardITFileChecker.ResourceUserControlFileChecker", GetType(UserControlFileChecker).Assembly)

        Me.PopulateFileList()

    End Function


    Private Sub LabelFilesRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFilesRefresh.Click

        Me.PopulateFileList()

    End Sub

    Private Sub LabelFilesSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFilesSave.Click

        ' The collection is rebuilt from the grid first, so unsaved additions and deletions made
        ' in the grid are what gets stored.
        GenerateFileCollectionFromGlacialList()
        ClassCommon.SaveFileEntries(glColFiles)
        ClassCommon.CreateConfigChangedLogfile(False)

    End Sub

    Private Sub LabelAddEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAddEntry.Click

        funcAddFileEntry()

    End Sub

    Private Sub LabelDeleteEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDeleteEntry.Click

        funcDeleteFileEntry()

    End Sub

    Public Sub PopulateFileList(Optional ByVal bShowProgressBar As Boolean = False)

        Dim objFileEntry As ClassFilesEntry
        Dim filItem As GLItem

        ' The icon list is cleared together with the rows, so icon indices start again at 0 and
        ' each row's ImageIndex (Count - 1 at the time it was added) points at its own icon.
        GlacialListFiles.Items.Clear()
        ImageListFiles.Images.Clear()
        glColFiles = New Collection

        ClassCommon.LoadFileEntries(glColFiles)

        ' Guards against the loader leaving the collection as Nothing, which would make the loop
        ' below fail.
        If glColFiles Is Nothing Then Exit Sub

        For Each objFileEntry In glColFiles
            Try
                ' The stored Activity is passed as the resource key for the activity column. Any
                ' entry that throws is skipped, so the grid can show fewer rows than the
                ' collection holds.
                filItem = funcAddSingleFileEntryToGlacialList(objFileEntry.FilePathAndName, objFileEntry.Checked, objFileEntry.Activity)
                GlacialListFiles.Items.Add(filItem)
            Catch exSub As Exception

            End Try
        Next

        GlacialListFiles.Refresh()


    End Sub

    Public Function GenerateFileCollectionFromGlacialList()

        glColFiles = New Collection
        Dim objFileEntry As ClassFilesEntry
        Dim itmTmp As GLItem

        ' Column order is fixed by funcAddSingleFileEntryToGlacialList: 0 check box, 1 path, 2
        ' size, 3 date, 4 attributes, 5 activity. Size, date and attributes are display only and
        ' are not saved.
        For Each itmTmp In GlacialListFiles.Items
            objFileEntry = New ClassFilesEntry
            objFileEntry.FilePathAndName = itmTmp.SubItems(1).Text
            objFileEntry.Checked = itmTmp.SubItems(0).Checked
            ' Column 5 holds localized text, so it is mapped back to an activity type through the
            ' same resource manager that produced it.
            objFileEntry.Activity = ClassFilesEntryActivityTypes.GetActivityTypeByName(itmTmp.SubItems(5).Text, pcGuardItResources)
            Try
                glColFiles.Add(objFileEntry)
            Catch exAdd As Exception
                'Add method fails, if item is allready existing.
            End Try
        Next

    End Function

    Public Function funcAddFileEntry() As Boolean

        Dim bReturnValue As Boolean = True
        Dim strFilename As String = ""
        Dim dlgOpenFile As New OpenFileDialog

        dlgOpenFile.Multiselect = False
        dlgOpenFile.Filter = "All Files|*.*"
        ' If the dialog is cancelled, FileName stays empty and the Trim check below adds nothing.
        dlgOpenFile.ShowDialog()

        strFilename = dlgOpenFile.FileName
        If dlgOpenFile.CheckFileExists = False Then
            strFilename = False
        End If

        'If file is correct, insert into full file collection and listbox
        If Trim(strFilename) <> "" Then
            ' A file added here gets the defaults: checked and the "FileActivityType.Existant"
            ' activity. It reaches glColFiles only when the grid is saved.
            Dim glTmp As GLItem = funcAddSingleFileEntryToGlacialList(strFilename)
            GlacialListFiles.Items.Add(glTmp)
            GlacialListFiles.Refresh()
        End If

        dlgOpenFile.Dispose()
        Return bReturnValue

    End Function

    ''' <summary>
    ''' Builds a row even for a missing or invalid path, so a configured file that has gone away
    ''' stays visible. Any failure caught by the outer Try returns a row with only the columns added
    ''' up to that point, which shifts what index 5 refers to.
    ''' </summary>
    Public Function funcAddSingleFileEntryToGlacialList(ByVal _strFileName As String _
                                                        , Optional ByVal _bChecked As Boolean = True _
                                                        , Optional ByVal _strActivityType As String = "FileActivityType.Existant") As GLItem

        Dim itmFile As GLItem = New GLItem
        Dim subFilename As GLSubItem
        Dim subFilesize As GLSubItem
        Dim subFiledate As GLSubItem
        Dim subAttributes As GLSubItem
        Dim subCheckBox As GLSubItem
        Dim subActivity As GLSubItem
        Dim filRawData As FileInfo
        Dim bFileExists As Boolean = False

        Try
            subCheckBox = New GLSubItem
            subCheckBox.Checked = _bChecked
            itmFile.SubItems.Add(subCheckBox)

            subFilename = New GLSubItem
            subFilename.Text = _strFileName
            ' A path that is not valid is shown as a missing file, with all its columns.
            Try
                filRawData = New FileInfo(_strFileName)
            Catch exPath As Exception
                filRawData = Nothing
            End Try

            ' Missing files are drawn in dark red. bFileExists later forces the date and
            ' attributes columns to "---".
            If filRawData Is Nothing OrElse Not filRawData.Exists Then
                bFileExists = False
                itmFile.ForeColor = Color.DarkRed
            Else
                bFileExists = True
            End If
            Try
                ' The icon is appended and its position recorded as Count - 1. If adding fails,
                ' the row just has no icon.
                ImageListFiles.Images.Add(ClassCommon.GetFileIcon(_strFileName))
                subFilename.ImageIndex = ImageListFiles.Images.Count - 1
            Catch exAddImage As Exception
                'Handle errors if image could not be added, perhaps someone deleted the Image Directory
            End Try
            itmFile.SubItems.Add(subFilename)

            subFilesize = New GLSubItem
            Try
                ' When filRawData is Nothing or the file is absent, reading Length throws and the
                ' column shows "---".
                subFilesize.Text = ClassCommon.ConvertValueToHumanReadable(filRawData.Length.ToString)
            Catch exLen As Exception
                subFilesize.Text = "---"
            End Try
            itmFile.SubItems.Add(subFilesize)

            subFiledate = New GLSubItem
            Try
                subFiledate.Text = filRawData.LastWriteTime
            Catch exWrite As Exception
                subFiledate.Text = "---"
            End Try
            ' FileInfo can still return a LastWriteTime for a file that does not exist, so this
            ' override is what makes missing files show "---".
            If bFileExists = False Then
                subFiledate.Text = "---"
            End If

            itmFile.SubItems.Add(subFiledate)

            subAttributes = New GLSubItem
            Try
                subAttributes.Text = filRawData.Attributes.ToString()
            Catch exAttr As Exception
                subAttributes.Text = "---"
            End Try
            If bFileExists = False Then
                subAttributes.Text = "---"
            End If
            itmFile.SubItems.Add(subAttributes)

            subActivity = New GLSubItem
            ' _strActivityType is a resource key, not display text. The cell holds the localized
            ' string, which GenerateFileCollectionFromGlacialList later maps back.
            subActivity.Text = pcGuardItResources.GetString(_strActivityType)
            itmFile.SubItems.Add(subActivity)

        Catch exAddSingle As Exception

        End Try

        Return itmFile

    End Function

    ''' <summary>
    ''' Removes only the first selected row, from the grid only. The change persists once the grid
    ''' is saved. Returns False if anything throws.
    ''' </summary>
    Public Function funcDeleteFileEntry() As Boolean

        Dim bReturnValue As Boolean = True
        Dim arrIndicies As ArrayList
        Dim indToRemove As Integer = -1

        Try

            arrIndicies = GlacialListFiles.SelectedIndicies
            If arrIndicies.Count > 0 Then
                indToRemove = arrIndicies.Item(0)
            End If

            If indToRemove > -1 Then
                ' indToRemove is -1 when nothing is selected, so nothing is removed.
                GlacialListFiles.Items.Remove(indToRemove)
            End If

            GlacialListFiles.Refresh()

        Catch exDel As Exception
            bReturnValue = False
        End Try
        Return bReturnValue

    End Function

    ''' <summary>
    ''' Treats the control added to the grid as the combo box used to edit the activity column. It
    ''' is refilled each time with the two localized choices, so their order fixes index 0 as
    ''' Existant and index 1 as Today.
    ''' </summary>
    Private Sub GlacialListFiles_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles GlacialListFiles.ControlAdded

        Dim cmbActivity As System.Windows.Forms.ComboBox
        Dim value As String
        value = e.Control.Text
        cmbActivity = CType(e.Control, System.Windows.Forms.ComboBox)

        cmbActivity.Items.Clear()
        cmbActivity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbActivity.Items.Add(pcGuardItResources.GetString("FileActivityType.Existant"))
        cmbActivity.Items.Add(pcGuardItResources.GetString("FileActivityType.Today"))

        ' Preselects the entry matching the cell's current text. For example, text equal to the
        ' localized Today name selects index 1, and any unknown or empty text falls back to index
        ' 0.
        Select Case value
            Case pcGuardItResources.GetString("FileActivityType.Existant")
                cmbActivity.SelectedIndex = 0
            Case pcGuardItResources.GetString("FileActivityType.Today")
                cmbActivity.SelectedIndex = 1
            Case Else
                cmbActivity.SelectedIndex = 0
        End Select

    End Sub

    ''' <summary>
    ''' After an edit, a blank activity cell is reset to the Existant text, so saving never reads an
    ''' empty activity name. Errors, such as a row with fewer than six columns, are ignored.
    ''' </summary>
    Private Sub GlacialListFiles_ItemChangedEvent(ByVal source As Object, ByVal e As GlacialComponents.Controls.GLChangedEventArgs) Handles GlacialListFiles.ItemChangedEvent

        Try
            If Trim(e.Item.SubItems(5).Text) = "" Then
                e.Item.SubItems(5).Text = pcGuardItResources.GetString("FileActivityType.Existant")
            End If
        Catch exItem As Exception

        End Try

    End Sub

End Class
