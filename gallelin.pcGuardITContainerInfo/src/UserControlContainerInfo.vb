' A user control that lists module entries in a GlacialList grid and lets the user ask for a
' license refresh on the selected row. Callers assign ControlInformations, then call
' InitializeControlStyle, which applies the inherited style settings and then rebuilds the grid
' from that array. Each entry is a semicolon-separated string that becomes one row of up to seven
' cells, two of them shown with an image index. Clicking the refresh label reads the first two
' cells of the selected row and passes them to the inherited refresh-license event.
Option Explicit On 


Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Imports GlacialComponents.Controls
Public Class UserControlContainerInfo
    Inherits gallelin.UserControlLibrary.UserControlTemplate

    Friend bEnhancedGraphics As Boolean = True
#Region "Public Variables"

    Friend glColDrives As New Collection
    ''' <summary>
    ''' Backing field of ControlInformations, holding one semicolon-separated string per grid row.
    ''' </summary>
    Friend arrControlInformation() As String
#End Region


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Version = Trim(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(",")(1).Replace("Version=", ""))


        ' Must run after Version is assigned, because the license requirement is built by
        ' splitting Version.
        DefineLicenseRequirement()
    End Sub

    Private Sub DefineLicenseRequirement()
        _clsModuleLicRequirement.ProduktId = "10"
        _clsModuleLicRequirement.VersionMajor = Version.Split(".")(0).ToString
        _clsModuleLicRequirement.VersionMinor = Version.Split(".")(1).ToString
        _clsModuleLicRequirement.ProduktSubId = 1
        _clsModuleLicRequirement.ModuleId = 8
        _clsModuleLicRequirement.LicenseRequired = False
    End Sub

    Public Function InitializeControlStyle()


        bEnhancedGraphics = UserControlStyle.EnhancedGraphics

        ' In any other mode only the button size and graphics mode are copied, and the designer
        ' colors stay.
        If UserControlStyle.GraphicsMode = "user" Then
            '-- Backgrounds color
            Me.BackColor = UserControlStyle.ColorMiddle
            PanelBottom.BackColor = UserControlStyle.ColorMiddle
            PictureBoxOptionsBackground.BackColor = UserControlStyle.ColorMiddleLight
            PictureBoxOptionsBackground.Image = Nothing
            PictureBoxTitelBg.BackColor = UserControlStyle.ColorMiddle

            '-- Glaciallist
            Me.GlacialListControlInfo.HotTrackingColor = UserControlStyle.ColorDark
            Me.GlacialListControlInfo.BackColor = UserControlStyle.ColorLight
            Me.GlacialListControlInfo.GridColor = UserControlStyle.ColorMiddle
            Me.GlacialListControlInfo.SelectedTextColor = UserControlStyle.ColorLight
            Me.GlacialListControlInfo.SelectionColor = UserControlStyle.ColorDark
            Me.GlacialListControlInfo.AlternateBackground = UserControlStyle.ColorDark
            Me.GlacialListControlInfo.BackgroundImage = UserControlStyle.BgBitmap

            ' -- LabelRefreshLicense
            Me.LabelRefreshLicense.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelRefreshLicense.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            Me.LabelRefreshLicense.BackColor = UserControlStyle.ButtonTemplate.BackColor
            Me.LabelRefreshLicense.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            Me.LabelRefreshLicense.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            Me.LabelRefreshLicense.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            Me.LabelRefreshLicense.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            LabelTrademarks.BackColor = Color.Transparent
            LabelThnxIntro.BackColor = Color.Transparent
            LabelGlacialThnx.BackColor = Color.Transparent
            LabelThnx.BackColor = UserControlStyle.ColorMiddleLight
        Else
            ' -- LabelRefreshLicense
            Me.LabelRefreshLicense.Size = UserControlStyle.ButtonTemplate.Size

            Me.LabelRefreshLicense.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode
        End If

        ' Rows are rebuilt on every style call, so ControlInformations must be set first. A
        ' Nothing array fails in the For Each, outside the per-entry Try.
        PopulateControlInformations()
    End Function

    Private Sub PopulateControlInformations()

        Dim glItem As GLItem

        ' Clearing first keeps repeated calls from adding duplicate rows.
        GlacialListControlInfo.Items.Clear()

        For Each strSingleControlInfo As String In arrControlInformation
            Try
                ' funcAddSingleControlInfoToGlacialList handles its own errors, so a short entry
                ' still arrives here as a partial row and is added.
                glItem = funcAddSingleControlInfoToGlacialList(strSingleControlInfo)
                GlacialListControlInfo.Items.Add(glItem)
            Catch ex As Exception
            End Try
        Next

        GlacialListControlInfo.Refresh()
    End Sub

    Public Function funcAddSingleControlInfoToGlacialList(ByVal _strControlInfo As String) As GLItem
        Dim SingleControlInfo As New GLItem
        Dim arrControlInfo() As String

        ' "10;Name;a;b;true;false;c" splits into seven parts, indices 0 to 6. With fewer parts the
        ' first missing index throws and is caught below, so "10;Name;a" returns a row with three
        ' cells.
        arrControlInfo = Split(_strControlInfo, ";")

        Try
            Dim SubItem, SubItem2, SubItem3 As GLSubItem

            SubItem2 = New GLSubItem
            SubItem2.Text = arrControlInfo(0)
            SingleControlInfo.SubItems.Add(SubItem2)

            SubItem = New GLSubItem
            SubItem.Text = arrControlInfo(1)
            SingleControlInfo.SubItems.Add(SubItem)

            SubItem = New GLSubItem
            SubItem.Text = arrControlInfo(2)
            SingleControlInfo.SubItems.Add(SubItem)

            SubItem = New GLSubItem
            SubItem.Text = arrControlInfo(3)
            SingleControlInfo.SubItems.Add(SubItem)

            SubItem2 = New GLSubItem
            SubItem2.Text = arrControlInfo(4)

            ' LCase makes "True" and "TRUE" match. The cell text is kept as given, and only the
            ' image index changes: 1 for true, 0 otherwise.
            If Microsoft.VisualBasic.LCase(SubItem2.Text) = "true" Then
                SubItem2.ImageIndex = 1
            Else
                SubItem2.ImageIndex = 0
            End If

            SingleControlInfo.SubItems.Add(SubItem2)

            SubItem3 = New GLSubItem
            SubItem3.Text = arrControlInfo(5)

            If Microsoft.VisualBasic.LCase(SubItem3.Text) = "true" Then
                SubItem3.ImageIndex = 1
            Else
                SubItem3.ImageIndex = 0
            End If

            SingleControlInfo.SubItems.Add(SubItem3)

            SubItem = New GLSubItem
            SubItem.Text = arrControlInfo(6)
            SingleControlInfo.SubItems.Add(SubItem)
        Catch ex As Exception
        End Try

        ' Holds whatever cells were added before any failure, and may have none.
        Return SingleControlInfo
    End Function

    <BrowsableAttribute(True), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Visible), _
   EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always)> _
   Public Property ControlInformations() As String()
        Get
            Return arrControlInformation
        End Get
        Set(ByVal Value As String())
            ' Only the reference is stored. The grid does not change until InitializeControlStyle
            ' runs again.
            arrControlInformation = Value
        End Set
    End Property

    Private Sub LabelRefreshLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRefreshLicense.Click
        Dim strModuleID As String = ""
        Dim intGridListIndex As Integer = -1
        Dim listSelection As System.Collections.ArrayList

        Try
            ' Only the first selected index is used, even when several rows are selected.
            listSelection = GlacialListControlInfo.SelectedIndicies

            If listSelection.Count > 0 Then
                intGridListIndex = listSelection(0)
            End If

            If intGridListIndex > -1 Then
                ' Cell 0 holds the module ID, the first field of the source string.
                strModuleID = GlacialListControlInfo.Items.Item(intGridListIndex).SubItems(0).Text
            End If

            GlacialListControlInfo.Refresh()
        Catch
            ' On any failure the ID is cleared, so no event is raised below.
            strModuleID = ""
        End Try

        If strModuleID <> "" Then
            ' Reached only when a row was selected, so intGridListIndex is valid here. The
            ' component name goes first, then the module ID.
            FireRefreshLicenseEvent(GlacialListControlInfo.Items.Item(intGridListIndex).SubItems(1).Text, strModuleID)
        End If
    End Sub
End Class
