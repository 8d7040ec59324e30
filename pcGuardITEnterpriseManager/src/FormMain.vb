' Hosts plug-in modules listed in pcGuardITEnterpriseManager.xml in the startup folder, showing
' one of them at a time in PanelContainer. On load it applies the GUI theme, reads the XML, loads
' the licence, and for each PlugIn row loads the assembly, creates the control and docks it into
' the panel. Modules built on the gallelin user-control template get the current theme copied onto
' their style and are licence-checked through CheckLicenseOfSingleModule, which may repeat a
' licence dialog. Every module adds a semicolon-separated line to arrControlInformation. Licensed
' modules of ordinary type get an image button whose click swaps the visible module, looked up by
' the first 20 characters of its name in colLoadedPlugIns. A splash screen reports progress until
' the form is first activated, and window size and position go through ClassFormMainSettings.
Partial Public Class FormMain

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread, and Application.Run keeps
    ''' the message loop alive until this form closes.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New FormMain)
    End Sub

    Public Sub New()
        MyBase.New()
        ' The splash is shown before InitializeComponent, so it stays up while the designer
        ' controls are built and the modules load in FormMain_Load.
        SetSplashscreenText("GUI")
        frmSplash.Show()
        InitializeComponent()

        ' Hinzufügen von Initialisierungen nach dem InitializeComponent()-Aufruf.

        Application.EnableVisualStyles()
    End Sub

    Private frmSplash As New gallelin.pcGuardITGenericForms.FormSplash()

    ''' <summary>
    ''' Holds the module now visible in PanelContainer. It stays Nothing until AddPlugIn picks the
    ''' first module to show.
    ''' </summary>
    Private CurrentPlugIn As System.Windows.Forms.UserControl

    Private _bIsCurrentControlSet As Boolean = False
    ''' <summary>
    ''' Counts the buttons placed in BlendPanelBg and sets their vertical spacing: a button added
    ''' when the counter is 2 sits at y = 2 * 34 + 80 = 148.
    ''' </summary>
    Private _intControlCounter As Integer = 0

    ''' <summary>
    ''' Set by LoadGuiThemeIntoCollection in FormMain_Load. InitializeGui, AddPlugIn and the licence
    ''' dialog all read it, so the theme must load first.
    ''' </summary>
    Private clsCurrentGuiTheme As gallelin.UserControlLibrary.ClassUserControlStyle

    Private colGuiThemes As New Collection
    Friend clsFormMainSettings As New ClassFormMainSettings
    ''' <summary>
    ''' Holds one line per loaded module. Template modules store
    ''' ModuleId;name;description;version;licensed;needsOwnLicense;licenseCount, and other modules
    ''' store name;name;---;---;---. The array grows by one with ReDim Preserve for each module and
    ''' is Nothing until the first one.
    ''' </summary>
    Friend arrControlInformation() As String

    ''' <summary>
    ''' Runs after the splash field is built, so it captures the splash's own status text once. Each
    ''' SetSplashscreenText call then shows that text followed by the current step.
    ''' </summary>
    Private strStatusInitialtext As String = frmSplash.SplashStatus
    ''' <summary>
    ''' Keyed by the first 20 characters of the module name, the same text the navigation buttons
    ''' show.
    ''' </summary>
    Private colLoadedPlugIns As New Collection
    ''' <summary>
    ''' Replaced with a fresh LoadLicense result here at load time and again after each licence
    ''' dialog.
    ''' </summary>
    Private clsLicenseInformation As New gallelin.LicInfo.ClassLicenseInfo
    Private clsLicenseHandler As New gallelin.pcGuardITCommon.ClassLicenseHandler

    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetSplashscreenText("Module configurations")
        ' The theme has to be loaded before InitializeGui and AddPlugIn, because both dereference
        ' clsCurrentGuiTheme.
        gallelin.pcGuardITCommon.ClassThemeLibrary.LoadGuiThemeIntoCollection(Application.StartupPath, colGuiThemes, clsCurrentGuiTheme, "default.xml", False)

        InitializeGui()

        Dim XMLDS As New DataSet
        Try
            ' If the configuration cannot be read, End stops the whole application before any
            ' module loads.
            XMLDS.ReadXml(Application.StartupPath & "\pcGuardITEnterpriseManager.xml")
        Catch ex As Exception
            MessageBox.Show("File " & Application.StartupPath & "\pcGuardITEnterpriseManager.xml could not be loaded properly. Please contact your System Administrator", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try
        ' The licence is loaded before the plug-in loop because CheckLicenseOfSingleModule hands
        ' it to each template module.
        clsLicenseInformation = clsLicenseHandler.LoadLicense(Application.StartupPath)

        Dim XMLDR As DataRow
        ' Each PlugIn row needs Location, Name and Type columns. A failure in one row only shows a
        ' message, and the loop goes on with the next module.
        For Each XMLDR In XMLDS.Tables("PlugIn").Rows
            Try
                AddPlugIn(XMLDR("Location").ToString, XMLDR("Name").ToString, XMLDR("Type").ToString)
            Catch
                MessageBox.Show("Plugin " & Application.StartupPath & XMLDR("Location").ToString & " could not be loaded properly. Please contact your System Administrator", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next

        XMLDR = Nothing
        XMLDS.Dispose()

        ' Saved window settings are applied after every module has had its chance to raise
        ' MinimumSize through SetFormMinSize.
        clsFormMainSettings.LoadFormMainSettings(Me)

    End Sub

    Private Sub FormMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The form is repainted before the splash hides, so the user never sees an unpainted
        ' window.
        Me.Refresh()
        frmSplash.HideForm()
    End Sub

    Private Sub AddPlugIn(ByVal strLocation As String, ByVal ControlName As String, ByVal strControlType As String)
        Dim arrControlType() As String
        Dim strControl As String
        Dim strDescription As String
        Dim intControlInformationIndex As Integer = 0
        Dim bControlNeedsLicense As Boolean = True
        Dim bIsControlALicenseControl As Boolean = False

        strDescription = ""
        strControl = ""

        ' A location starting with ".\" counts as relative to the startup folder. Only the dot is
        ' dropped, so ".\mods\a.dll" becomes StartupPath & "\mods\a.dll".
        If Strings.Left(strLocation, 2) = ".\" Then
            strLocation = Application.StartupPath & Strings.Right(strLocation, Len(strLocation) - 1)
        End If


        Dim asm As System.Reflection.Assembly
        ' A missing or invalid assembly throws here, and the try block in the load loop reports
        ' that module as failed.
        asm = System.Reflection.Assembly.LoadFrom(strLocation)

        ' The type is lowercased, so matching ignores case; the array is padded to three entries
        ' so indexes 1 and 2 always exist, e.g. "GalleLin.UserControl" gives {"gallelin",
        ' "usercontrol", ""}.
        arrControlType = Split(LCase(strControlType), ".")

        If arrControlType.Length = 1 Then
            ReDim Preserve arrControlType(1)
            arrControlType(1) = ""
        End If

        If arrControlType.Length = 2 Then
            ReDim Preserve arrControlType(2)
            arrControlType(2) = ""
        End If

        Dim NewPlugin As Object

        ' The template branch needs the first two type segments to be "gallelin" and
        ' "usercontrol". The third segment, "info" or "license", then selects special handling
        ' further down.
        If arrControlType(0) = "gallelin" And arrControlType(1) = "usercontrol" Then
            NewPlugin = CType(asm.CreateInstance(ControlName), gallelin.UserControlLibrary.UserControlTemplate)
            ' The theme is copied onto the module field by field, except the button BackColor,
            ' which is forced to Transparent.
            NewPlugin.UserControlStyle.ThemeName = clsCurrentGuiTheme.ThemeName
            NewPlugin.UserControlStyle.GraphicsMode = clsCurrentGuiTheme.GraphicsMode
            NewPlugin.UserControlStyle.EnhancedGraphics = clsCurrentGuiTheme.EnhancedGraphics
            NewPlugin.UserControlStyle.BitmapBar = clsCurrentGuiTheme.BitmapBar
            NewPlugin.UserControlStyle.BgBitmap = clsCurrentGuiTheme.BgBitmap
            NewPlugin.UserControlStyle.BitmapProductLogo = clsCurrentGuiTheme.BitmapProductLogo
            NewPlugin.UserControlStyle.ColorLight = clsCurrentGuiTheme.ColorLight
            NewPlugin.UserControlStyle.ColorMiddleLight = clsCurrentGuiTheme.ColorMiddleLight
            NewPlugin.UserControlStyle.ColorMiddle = clsCurrentGuiTheme.ColorMiddle
            NewPlugin.UserControlStyle.ColorMiddleDark = clsCurrentGuiTheme.ColorMiddleDark
            NewPlugin.UserControlStyle.ColorDark = clsCurrentGuiTheme.ColorDark
            NewPlugin.UserControlStyle.ButtonTemplate.Size = clsCurrentGuiTheme.ButtonTemplate.Size
            NewPlugin.UserControlStyle.ButtonTemplate.ForeColor = clsCurrentGuiTheme.ButtonTemplate.ForeColor
            NewPlugin.UserControlStyle.ButtonTemplate.BackColor = Color.Transparent
            NewPlugin.UserControlStyle.ButtonTemplate.ImageNormal = clsCurrentGuiTheme.ButtonTemplate.ImageNormal
            NewPlugin.UserControlStyle.ButtonTemplate.ImageHover = clsCurrentGuiTheme.ButtonTemplate.ImageHover
            NewPlugin.UserControlStyle.ButtonTemplate.ImagePressed = clsCurrentGuiTheme.ButtonTemplate.ImagePressed
            NewPlugin.UserControlStyle.ButtonTemplate.GraphicsMode = clsCurrentGuiTheme.ButtonTemplate.GraphicsMode

            strControl = NewPlugin.DisplayName
            strDescription = NewPlugin.Description
            ' A blank description falls back to the display name, so the header label and info
            ' line are never empty.
            If Trim(strDescription) = "" Then strDescription = strControl
            SetSplashscreenText("Module """ & strControl & """")

            Try
                ' Reading Length on an array that is still Nothing throws, and the catch turns
                ' that into index 0 for the first module.
                intControlInformationIndex = arrControlInformation.Length
            Catch ex As Exception
                intControlInformationIndex = 0
            End Try

            ReDim Preserve arrControlInformation(intControlInformationIndex)
            ' The licence check runs before the info line is written, so the stored licensed flag
            ' reflects the result after any licence dialog.
            bControlNeedsLicense = Me.CheckLicenseOfSingleModule(strControl, NewPlugin.ModuleLicenceRequirement.ModuleId, NewPlugin)
            arrControlInformation(intControlInformationIndex) = NewPlugin.ModuleLicenceRequirement.ModuleId.ToString & ";" & strControl & ";" & strDescription & ";" & NewPlugin.Version & ";" & bControlNeedsLicense.ToString & ";" & NewPlugin.ModuleNeedsOwnLicense.ToString & ";" & NewPlugin.ModuleLicenseInformation.LicenseCount.ToString

            If arrControlType(2) = "info" Then
                ' An info module receives the array as it stands, with entries for itself and for
                ' the modules loaded before it.
                NewPlugin.ControlInformations = arrControlInformation
            End If

            ' By De Morgan, this reads as "licensed, or does not need its own licence". Only an
            ' unlicensed module that requires its own licence skips style initialisation.
            If Not (Not bControlNeedsLicense And NewPlugin.ModuleNeedsOwnLicense = True) Then
                NewPlugin.InitializeControlStyle()
            End If
        Else
            ' Modules outside the template have no licence check, so they count as licensed and
            ' always get a panel entry.
            bControlNeedsLicense = True
            SetSplashscreenText("Module """ & ControlName & """")
            NewPlugin = CType(asm.CreateInstance(ControlName), UserControl)

            strControl = ControlName
            strDescription = ControlName

            If Not arrControlInformation Is Nothing Then
                intControlInformationIndex = arrControlInformation.Length
            End If
            ReDim Preserve arrControlInformation(intControlInformationIndex)
            arrControlInformation(intControlInformationIndex) = strControl + ";" + strDescription + ";" + "---;---;---"
        End If

        ' The key must equal the button text (both first 20 characters), because
        ' ImageLabel_Clicked looks modules up by sender.Text. Two names sharing their first 20
        ' characters make Add throw before the module gets a panel entry or button, and the load
        ' loop reports that module as failed.
        colLoadedPlugIns.Add(NewPlugin, Strings.Left(strControl, 20))

        ' Each module can only raise the form's minimum size, never lower it, so the form ends up
        ' fitting the largest module minimum.
        Me.SetFormMinSize(NewPlugin.AutoScrollMinSize)

        NewPlugin.Location = New Point(0, 0)
        NewPlugin.Dock = DockStyle.Fill

        ' The first non-licence module to load that gets a panel entry becomes the one shown at
        ' startup; licence modules never start visible.
        If _bIsCurrentControlSet = False And Not (arrControlType(2) = "license") And bControlNeedsLicense Then
            NewPlugin.Visible = True

            ' The header shows the description, which for template modules may differ from the
            ' button text.
            LabelControlName.Text = " " & strDescription
            CurrentPlugIn = NewPlugin

            _bIsCurrentControlSet = True
        Else
            NewPlugin.Visible = False
        End If

        ' Unlicensed modules get no panel entry or button but are still stored in colLoadedPlugIns
        ' above.
        If bControlNeedsLicense = True Then
            PanelContainer.Controls.Add(NewPlugin)

            Dim NewImageLabel As New gallelin.UserControlLibrary.ImageButton
            Dim intImageTopPosition As Integer = _intControlCounter * 34 + 80

            ' The info module reuses the designer's ImageButtonInfo instead of a new button. It
            ' takes no slot, so _intControlCounter is not incremented, and its
            ' RefreshLicenseClicked event is wired to RefreshLicenses.
            If arrControlType(0) = "gallelin" And arrControlType(1) = "usercontrol" And arrControlType(2) = "info" Then
                ImageButtonInfo.BackColor = Color.Transparent
                ImageButtonInfo.Size = New Size(126, 30)
                ImageButtonInfo.Text = Strings.Left(strControl, 20)
                ImageButtonInfo.TextAlign = ContentAlignment.MiddleCenter
                ImageButtonInfo.ForeColor = ImageButtonInfo.ForeColor
                AddHandler ImageButtonInfo.Click, AddressOf ImageLabel_Clicked

                AddHandler CType(NewPlugin, gallelin.UserControlLibrary.UserControlTemplate).RefreshLicenseClicked, AddressOf RefreshLicenses
            ElseIf arrControlType(0) = "gallelin" And arrControlType(1) = "usercontrol" And arrControlType(2) = "license" Then
            Else
                ' New buttons copy their images, colour and graphics mode from ImageButtonInfo,
                ' which InitializeGui has already themed.
                NewImageLabel.BackColor = Color.Transparent
                NewImageLabel.ImageNormal = ImageButtonInfo.ImageNormal
                NewImageLabel.ImageHover = ImageButtonInfo.ImageHover
                NewImageLabel.ImagePressed = ImageButtonInfo.ImagePressed
                NewImageLabel.Size = New Size(126, 30)
                NewImageLabel.Location = New Point(8, intImageTopPosition)
                NewImageLabel.Text = Strings.Left(strControl, 20)
                NewImageLabel.TextAlign = ContentAlignment.MiddleCenter
                NewImageLabel.ForeColor = ImageButtonInfo.ForeColor
                NewImageLabel.GraphicsMode = ImageButtonInfo.GraphicsMode

                BlendPanelBg.Controls.Add(NewImageLabel)

                _intControlCounter += 1
                AddHandler NewImageLabel.Click, AddressOf ImageLabel_Clicked
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles RefreshLicenseClicked from an info module. It looks up the module by name in
    ''' colLoadedPlugIns and re-runs the check in refresh mode, which opens the licence dialog
    ''' straight away.
    ''' </summary>
    Private Sub RefreshLicenses(ByVal _strPluginName As String, ByVal _strModuleID As String)
        Dim NewPlugin As New gallelin.UserControlLibrary.UserControlTemplate
        NewPlugin = colLoadedPlugIns.Item(_strPluginName)

        Me.CheckLicenseOfSingleModule(_strPluginName, _strModuleID, NewPlugin, True)
    End Sub

    Private Sub ImageLabel_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The button text is the collection key, so it identifies the clicked module. Clicking the
        ' module already shown does nothing.
        If (Not CurrentPlugIn Is colLoadedPlugIns.Item(sender.Text)) Then
            ' Layout is suspended while one module is hidden and another shown, so the panel
            ' relayouts only once.
            PanelContainer.SuspendLayout()

            If Not CurrentPlugIn Is Nothing Then
                CurrentPlugIn.Visible = False
            End If

            LabelControlName.Text = " " & sender.Text

            ' Only classes whose direct base type is UserControlTemplate show their description in
            ' the header. Anything else shows the button text.
            If colLoadedPlugIns.Item(sender.Text).GetType.BaseType.FullName = "gallelin.UserControlLibrary.UserControlTemplate" Then
                CurrentPlugIn = CType(colLoadedPlugIns.Item(sender.Text), gallelin.UserControlLibrary.UserControlTemplate)

                LabelControlName.Text = " " & CType(CurrentPlugIn, gallelin.UserControlLibrary.UserControlTemplate).Description
            Else
                CurrentPlugIn = colLoadedPlugIns.Item(sender.Text)

                LabelControlName.Text = " " & sender.Text
            End If

            CurrentPlugIn.Visible = True

            PanelContainer.ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' The form's chrome is measured as form size minus panel size, and each dimension is raised to
    ''' the module minimum plus chrome plus 4. Example: form 800x600, panel 600x500, module minimum
    ''' 700x400, current minimum 0x0 gives width 700+200+4 = 904 and height 400+100+4 = 504.
    ''' </summary>
    Public Sub SetFormMinSize(ByVal MinSize As Size)
        Dim CalculatedSize As Size
        Dim MainFormExtensionWidth As Integer
        Dim MainFormExtensionHeight As Integer

        MainFormExtensionWidth = Me.Width - PanelContainer.Width
        MainFormExtensionHeight = Me.Height - PanelContainer.Height
        CalculatedSize = Me.MinimumSize

        If Me.MinimumSize.Height < MainFormExtensionHeight + MinSize.Height Then
            CalculatedSize.Height = MinSize.Height + MainFormExtensionHeight + 4
        End If
        If Me.MinimumSize.Width < MainFormExtensionWidth + MinSize.Width Then
            CalculatedSize.Width = MinSize.Width + MainFormExtensionWidth + 4
        End If

        Me.MinimumSize = CalculatedSize
    End Sub

    Public Sub InitializeGui()
        Dim strBlendStyleName As String
        Dim BlendStyleValue As New VbPowerPack.BlendStyle

        ' Only graphics mode "user" applies themed colours and images. Any other mode leaves the
        ' button in system mode, though both logos below are set either way.
        If clsCurrentGuiTheme.GraphicsMode = "user" Then
            strBlendStyleName = LCase(clsCurrentGuiTheme.BlendStyle)

            ' The blend style name is lowercased first, and an unknown or empty name falls back to
            ' Horizontal.
            Select Case strBlendStyleName
                Case "horizontal"
                    BlendStyleValue = VbPowerPack.BlendStyle.Horizontal
                Case "vertical"
                    BlendStyleValue = VbPowerPack.BlendStyle.Vertical
                Case "forwarddiagonal"
                    BlendStyleValue = VbPowerPack.BlendStyle.ForwardDiagonal
                Case "backwarddiagonal"
                    BlendStyleValue = VbPowerPack.BlendStyle.BackwardDiagonal
                Case Else
                    BlendStyleValue = VbPowerPack.BlendStyle.Horizontal
            End Select

            Me.BlendPanelBg.Blend = New VbPowerPack.BlendFill(BlendStyleValue, clsCurrentGuiTheme.ColorLight, clsCurrentGuiTheme.ColorDark)
            Me.LabelControlName.Image = clsCurrentGuiTheme.BitmapBar
            Me.LabelControlName.ForeColor = clsCurrentGuiTheme.ButtonTemplate.ForeColor
            Me.ImageButtonInfo.ImageNormal = clsCurrentGuiTheme.ButtonTemplate.ImageNormal
            Me.ImageButtonInfo.ImageHover = clsCurrentGuiTheme.ButtonTemplate.ImageHover
            Me.ImageButtonInfo.ImagePressed = clsCurrentGuiTheme.ButtonTemplate.ImagePressed
            Me.ImageButtonInfo.ForeColor = clsCurrentGuiTheme.ButtonTemplate.ForeColor
            Me.ImageButtonInfo.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.user
        Else
            Me.ImageButtonInfo.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.System
        End If

        Me.PictureBoxZaltadexLogo.Image = clsCurrentGuiTheme.BitmapSunsetLogo
        Me.PictureBoxproductLogo.Image = clsCurrentGuiTheme.BitmapProductLogo

    End Sub

    Private Sub FormMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Both resizing and moving update the remembered bounds, while saving happens only on
        ' Deactivate.
        clsFormMainSettings.RememberWindowsSize(Me)
    End Sub

    Private Sub FormMain_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        clsFormMainSettings.RememberWindowsSize(Me)
    End Sub

    Private Sub FormMain_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        clsFormMainSettings.SaveFormMainSettings(Me)
    End Sub

    ''' <summary>
    ''' Every message is prefixed with the splash's initial status captured in strStatusInitialtext.
    ''' </summary>
    Private Sub SetSplashscreenText(ByVal _strSplashText As String)
        frmSplash.SplashStatus = strStatusInitialtext & " " & _strSplashText
    End Sub

    ''' <summary>
    ''' Returns whether the module's licence is valid. In refresh mode the first validation is
    ''' skipped, so the loop opens the dialog at least once. The loop repeats while the licence is
    ''' invalid and the user clicked Save, and cancelling ends it with False. After each dialog the
    ''' licence file is reloaded, and the shared clsLicenseInformation is replaced for all later
    ''' modules.
    ''' </summary>
    Private Function CheckLicenseOfSingleModule(ByVal _strPluginName As String, ByVal _strModuleID As String, ByRef NewPluginToCheck As gallelin.UserControlLibrary.UserControlTemplate, Optional ByVal _bRefreshLicense As Boolean = False) As Boolean
        Dim bLicenseIsValid As Boolean = False
        Dim bLicenseStoredProperly As Boolean = True

        NewPluginToCheck.ModuleLicenseInformation = clsLicenseInformation
        If _bRefreshLicense = False Then
            bLicenseIsValid = NewPluginToCheck.ValidateLicense()
        End If

        bLicenseStoredProperly = True
        While bLicenseIsValid = False And bLicenseStoredProperly = True
            Dim frmLicense As New FormLicense()

            frmLicense.UserControlStyle = clsCurrentGuiTheme
            frmLicense.InitializeControlStyle()
            frmLicense.LicenseInformation = clsLicenseInformation
            ' The module name is cut to 20 characters, matching the collection keys and button
            ' texts.
            frmLicense.ModuleName = Strings.Left(_strPluginName, 20)
            frmLicense.ModuleID = _strModuleID
            frmLicense.ShowDialog()
            bLicenseStoredProperly = frmLicense.SaveClicked
            frmLicense.Close()
            ' The dialog stores its changes on disk, so the licence is read again before the
            ' module is revalidated.
            clsLicenseInformation = clsLicenseHandler.LoadLicense(Application.StartupPath)
            NewPluginToCheck.ModuleLicenseInformation = clsLicenseInformation
            bLicenseIsValid = NewPluginToCheck.ValidateLicense()
            frmLicense.Dispose()
            frmLicense = Nothing
        End While
        Return bLicenseIsValid
    End Function

End Class
