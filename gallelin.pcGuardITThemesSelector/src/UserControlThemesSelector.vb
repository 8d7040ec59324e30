' Lists the available GUI themes in a combo box, shows the preview image and settings of the
' selected theme, and saves the chosen theme as the default. InitializeControlStyle must run
' first: it applies the user colors and fills colPreviewThemes. The selection handler and
' SaveNewDefaultThemeFromCombobox both read that collection by theme name.
Imports gallelin.UserControlLibrary
Imports gallelin.pcGuardITCommon

Public Class UserControlThemesSelector
    Inherits UserControlLibrary.UserControlTemplate


    Private clsPreviewGuiTheme As UserControlLibrary.ClassUserControlStyle
    ''' <summary>
    ''' Themes are looked up here by the text shown in ComboBoxThemes.
    ''' </summary>
    Private colPreviewThemes As New Collection
    Friend bEnhancedGraphics As Boolean = True


#Region " licensing functions "
    Private Sub DefineLicenseRequirement()

        ' the product id of VB-Webcontrol (pcGuardIT)
        _clsModuleLicRequirement.ProduktId = "10"

        ' Version is split at the dot, so "3.2" gives major "3" and minor "2". Version must
        ' contain at least one dot.
        _clsModuleLicRequirement.VersionMajor = Version.Split(Chr(46))(0).ToString
        _clsModuleLicRequirement.VersionMinor = Version.Split(Chr(46))(1).ToString
        _clsModuleLicRequirement.ProduktSubId = 1
        _clsModuleLicRequirement.ModuleId = 9

        ' the webcontrol is a free module
        _clsModuleLicRequirement.LicenseRequired = False
    End Sub

#End Region

#Region " user defined control style "
    Public Function InitializeControlStyle()

        _bLicenseIsValid = True
        bEnhancedGraphics = UserControlStyle.EnhancedGraphics

        ' Colors are applied only in "user" mode. In other modes the control keeps its existing
        ' colors.
        If UserControlStyle.GraphicsMode = "user" Then
            Me.BackColor = UserControlStyle.ColorMiddle
            Me.ComboBoxThemes.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxGraphicValue.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxThemeStyleModeValue.BackColor = UserControlStyle.ColorMiddleLight
        End If
        Call LoadThemesIntoPreviewForm()

    End Function

    Private Function LoadThemesIntoPreviewForm()

        ClassThemeLibrary.LoadGuiThemeIntoCollection(Application.StartupPath, colPreviewThemes, clsPreviewGuiTheme, "default.xml", True)

        ' The loop reuses the clsPreviewGuiTheme field, so it holds the last listed theme
        ' afterwards.
        For Each clsPreviewGuiTheme In colPreviewThemes
            Me.ComboBoxThemes.Items.Add(clsPreviewGuiTheme.ThemeName)
        Next
        ' Selects the active theme in the list.
        Me.ComboBoxThemes.Text = UserControlStyle.ThemeName

    End Function

    Private Sub ComboBoxThemes_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxThemes.SelectedValueChanged
        ' If the combo text is not a key in colPreviewThemes, the lookup throws. The empty Catch
        ' then leaves the preview and both text boxes unchanged.
        Try
            PictureBoxPreview.Image = colPreviewThemes.Item(Me.ComboBoxThemes.Text).PreviewImage()
            Me.TextBoxGraphicValue.Text = LCase(colPreviewThemes.Item(Me.ComboBoxThemes.Text).EnhancedGraphics())
            Me.TextBoxThemeStyleModeValue.Text = LCase(colPreviewThemes.Item(Me.ComboBoxThemes.Text).GraphicsMode())
        Catch
        End Try

    End Sub

    Public Sub SaveNewDefaultThemeFromCombobox()

        ' Saves whichever theme name the combo box currently shows, looked up in the collection
        ' filled by InitializeControlStyle.
        ClassThemeLibrary.SaveDefaultThemeIntoGuiDefFile(colPreviewThemes, Me.ComboBoxThemes.Text)

    End Sub

#End Region


End Class
