' Shows a dialog where a paper key is entered for one module, checks the key, and on success
' merges what the key carries into the caller's license record and saves it. The caller sets
' ModuleName, ModuleID and LicenseInformation, may call InitializeControlStyle to apply
' UserControlStyle, and then shows the form. Load puts the module name in the header and empties
' the key control. Save decodes the key through clsPK into _tmpLicenseInformation and unpacks its
' data string with clsNS. It rejects keys whose product, module or version does not match, or that
' were used before, and only then updates LicenseInformation; SaveClicked and IsKeyValid stay
' readable after the dialog ends.
Imports VbPowerPack
Imports gallelin.pcGuardITCommon

Public Class FormLicense

    Friend bEnhancedGraphics As Boolean = True
    Public UserControlStyle As New gallelin.UserControlLibrary.ClassUserControlStyle

#Region "Declaration"

    Friend Version As String = ""

    ''' <summary>
    ''' The caller's license record; Save searches it for earlier keys and, on a valid key, updates
    ''' it in place and writes it out, so the caller sees the changes after the dialog.
    ''' </summary>
    Friend LicenseInformation As New gallelin.LicInfo.ClassLicenseInfo

    ''' <summary>
    ''' Holds the fields decoded from the last entered key; the same instance is reused across Save
    ''' clicks.
    ''' </summary>
    Private _tmpLicenseInformation As New gallelin.LicInfo.ClassLicenseInfo
    Private _clsLicenseHandler As New ClassLicenseHandler

    ''' <summary>
    ''' Set by both buttons so the caller can tell Save from Cancel; a Save click sets it even when
    ''' the key is then rejected.
    ''' </summary>
    Friend SaveClicked As Boolean = False
    Private clsPK As New ClassPK
    Private clsNS As New ClassNumericalSystem
    ''' <summary>
    ''' Result of the last Save check; it starts from clsPK's verdict and the later checks can only
    ''' clear it.
    ''' </summary>
    Friend IsKeyValid As Boolean = False

    ''' <summary>
    ''' Product id a key must carry to be accepted; it is also written into LicenseInformation on
    ''' success.
    ''' </summary>
    Private _strProductID As String = "10"
    Public ModuleName As String = ""
    ''' <summary>
    ''' Module the key must be issued for, compared as a string with the decoded ModuleId; set by
    ''' the caller before showing.
    ''' </summary>
    Public ModuleID As String = ""

    Private _strResTitleHeader As String = ""

#End Region

#Region "Private Sub"

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Version = Trim(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(",")(1).Replace("Version=", ""))

    End Sub

    ''' <summary>
    ''' Either marks the key boxes red and keeps the dialog open, or merges the key into
    ''' LicenseInformation, saves it and closes with OK.
    ''' </summary>
    Private Sub ImageButtonSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageButtonSave.Click

        SaveClicked = True

        ' clsPK parses the key; its ProductID, Major, Minor and DataQString are read only when
        ' this returns True.
        IsKeyValid = clsPK.GetSilence(PaperKeyControlForPG.GetKeyString)

        If IsKeyValid = True Then

            Try

                _tmpLicenseInformation.ProduktId = clsPK.ProductID
                _tmpLicenseInformation.VersionMajor = clsPK.Major
                _tmpLicenseInformation.VersionMinor = clsPK.Minor

                _tmpLicenseInformation.ProduktData = clsPK.DataQString
                ' The data string is read at fixed 1-based positions below, each piece converted
                ' by clsNS with this base: char 1 is the sub id, chars 2 to 4 the module id, char
                ' 5 the upgrade flag, char 6 the count-upgrade flag, and the last two chars the
                ' license count code.
                clsNS.NumericalSystemBase = 4

                _tmpLicenseInformation.ProduktSubId = Convert.ToString(clsNS.GetDecimalNumber(Microsoft.VisualBasic.Left(_tmpLicenseInformation.ProduktData, 1)))
                _tmpLicenseInformation.ModuleId = Convert.ToString(clsNS.GetDecimalNumber(Microsoft.VisualBasic.Mid(_tmpLicenseInformation.ProduktData, 2, 3)))
                _tmpLicenseInformation.LicenseCount = Convert.ToString(clsNS.GetDecimalNumber(Microsoft.VisualBasic.Right(_tmpLicenseInformation.ProduktData, 2)))

                Dim iUpgradeInfo As Integer = Convert.ToInt32(clsNS.GetDecimalNumber(Microsoft.VisualBasic.Mid(_tmpLicenseInformation.ProduktData, 5, 1)))
                ' Only a decoded 1 sets the flag; any other value clears it, and the same holds
                ' for the count flag below.
                If iUpgradeInfo = 1 Then
                    _tmpLicenseInformation.UpgradeLicense = True
                Else
                    _tmpLicenseInformation.UpgradeLicense = False
                End If

                Dim iUpgradeCountInfo As Integer = Convert.ToInt32(clsNS.GetDecimalNumber(Microsoft.VisualBasic.Mid(_tmpLicenseInformation.ProduktData, 6, 1)))
                If iUpgradeCountInfo = 1 Then
                    _tmpLicenseInformation.UpgradeCount = True
                Else
                    _tmpLicenseInformation.UpgradeCount = False
                End If

                'look if the key was already used with this module
                If InStr(LicenseInformation.CryptedLicenseKeys, PaperKeyControlForPG.GetKeyString) > 0 Then
                    ' InStr searches all of CryptedLicenseKeys, where each stored entry has the
                    ' form ModuleId;key#, so a key recorded for any module is refused.
                    IsKeyValid = False
                End If

            Catch ex As Exception
                ' Any failure while decoding the data string rejects the key instead of ending the
                ' handler.
                IsKeyValid = False
            End Try
        End If

        'compare info to module
        If _tmpLicenseInformation.ProduktId <> _strProductID Then IsKeyValid = False
        ' These checks also run when clsPK rejected the key; they can only clear IsKeyValid, never
        ' set it.
        If _tmpLicenseInformation.ModuleId <> ModuleID Then IsKeyValid = False

        'compare version
        If _tmpLicenseInformation.VersionMajor <> Version.Split(".")(0).ToString Then IsKeyValid = False
        If _tmpLicenseInformation.VersionMinor <> Version.Split(".")(1).ToString Then IsKeyValid = False

        ' A rejected key leaves DialogResult unset, so the dialog stays open for another try.
        If IsKeyValid = False Then

            PaperKeyControlForPG.TextBox1.BackColor = Color.MistyRose
            PaperKeyControlForPG.TextBox2.BackColor = Color.MistyRose
            PaperKeyControlForPG.TextBox3.BackColor = Color.MistyRose
            PaperKeyControlForPG.TextBox4.BackColor = Color.MistyRose
            PaperKeyControlForPG.TextBox5.BackColor = Color.MistyRose

        Else

            'save the enhanced license info
            LicenseInformation.ProduktId = _strProductID
            LicenseInformation.VersionMajor = _tmpLicenseInformation.VersionMajor
            LicenseInformation.VersionMinor = _tmpLicenseInformation.VersionMinor

            If _tmpLicenseInformation.UpgradeLicense = True Then
                ' An upgrade key can only raise the stored sub id; an equal or lower one leaves it
                ' as it is. Both values are converted to Integer, so both must be numeric strings.
                If CType(_tmpLicenseInformation.ProduktSubId, Integer) > CType(LicenseInformation.ProduktSubId, Integer) Then
                    LicenseInformation.ProduktSubId = _tmpLicenseInformation.ProduktSubId
                End If
            End If

            ' Module id 0 leaves ProduktMap as it is.
            If _tmpLicenseInformation.ModuleId = "0" Then

                'license with 0 module id means all modules

            Else
                ' Mid used as a statement overwrites one character in place, so module 3 sets the
                ' third character to "1"; ProduktMap must be at least that long, because the Mid
                ' statement throws when the start is past the end.
                Mid(LicenseInformation.ProduktMap, CType(_tmpLicenseInformation.ModuleId, Integer), 1) = "1"
            End If

            'start license count
            Dim iModuleLicenseCount As Integer = 0
            ' LicenseCountMap holds one count per module, separated by ";" and indexed from 0 by
            ' module id; e.g. "0;5;10" gives module 2 a count of 10.
            Dim ModuleIdentList() As String = Split(LCase(LicenseInformation.LicenseCountMap), ";")

            Try
                iModuleLicenseCount = CType(ModuleIdentList(CType(_tmpLicenseInformation.ModuleId, Integer)), Integer)
            Catch ex As Exception
                ' A missing or non-numeric entry starts the count at 0; the write back to the same
                ' index below still needs that index to exist in the array.
                iModuleLicenseCount = 0
            End Try

            ' The code from the key picks a license count from this table, e.g. code 4 gives 20,
            ' and codes outside 0 to 10 give 0; the string field is compared and reassigned
            ' through implicit conversion.
            Select Case _tmpLicenseInformation.LicenseCount
                Case 0
                    _tmpLicenseInformation.LicenseCount = 0
                Case 1
                    _tmpLicenseInformation.LicenseCount = 1
                Case 2
                    _tmpLicenseInformation.LicenseCount = 5
                Case 3
                    _tmpLicenseInformation.LicenseCount = 10
                Case 4
                    _tmpLicenseInformation.LicenseCount = 20
                Case 5
                    _tmpLicenseInformation.LicenseCount = 50

                Case 6
                    _tmpLicenseInformation.LicenseCount = 100
                Case 7
                    _tmpLicenseInformation.LicenseCount = 500
                Case 8
                    _tmpLicenseInformation.LicenseCount = 1000
                Case 9
                    _tmpLicenseInformation.LicenseCount = 5000
                Case 10
                    _tmpLicenseInformation.LicenseCount = 100000
                Case Else
                    _tmpLicenseInformation.LicenseCount = 0
            End Select

            ' A count upgrade adds to the module's present count, e.g. 10 plus code 4 gives 30;
            ' otherwise the key's count replaces it and the result is 20.
            If _tmpLicenseInformation.UpgradeCount = True Then
                iModuleLicenseCount = iModuleLicenseCount + CType(_tmpLicenseInformation.LicenseCount, Integer)
            Else
                iModuleLicenseCount = CType(_tmpLicenseInformation.LicenseCount, Integer)
            End If

            ModuleIdentList(CType(_tmpLicenseInformation.ModuleId, Integer)) = iModuleLicenseCount
            ' The map is rebuilt with the new count. The key is then appended to
            ' CryptedLicenseKeys as ModuleId;key#, which the reuse check searches, and the whole
            ' record is saved to the application's startup folder.
            LicenseInformation.LicenseCountMap = Join(ModuleIdentList, ";")
            '\done

            LicenseInformation.CryptedLicenseKeys = LicenseInformation.CryptedLicenseKeys + _tmpLicenseInformation.ModuleId + ";" + PaperKeyControlForPG.GetKeyString + "#"

            'save the license info
            _clsLicenseHandler.SaveLicense(Application.StartupPath, LicenseInformation)

            ' The dialog ends hidden, not closed, so its fields keep the outcome after it. A
            ' DialogResult ends it (Mono leaves the owner disabled after a plain Hide).
            Me.DialogResult = DialogResult.OK

        End If

    End Sub

    ''' <summary>
    ''' Leaves LicenseInformation as it is; SaveClicked False tells the caller that no key was
    ''' accepted.
    ''' </summary>
    Private Sub ImageButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageButtonCancel.Click

        SaveClicked = False

        Me.DialogResult = DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Appends ModuleName to the header text, so the caller must set ModuleName before the form is
    ''' shown; the key control is emptied and each of its five boxes gets a sunken border.
    ''' </summary>
    Private Sub FormLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        LabelControlName.Text = LabelControlName.Text & " " & ModuleName

        PaperKeyControlForPG.ClearKeyString()

        PaperKeyControlForPG.TextBox1.BorderStyle = BorderStyle.Fixed3D
        PaperKeyControlForPG.TextBox2.BorderStyle = BorderStyle.Fixed3D
        PaperKeyControlForPG.TextBox3.BorderStyle = BorderStyle.Fixed3D
        PaperKeyControlForPG.TextBox4.BorderStyle = BorderStyle.Fixed3D
        PaperKeyControlForPG.TextBox5.BorderStyle = BorderStyle.Fixed3D

        PaperKeyControlForPG.Refresh()

    End Sub

    ''' <summary>
    ''' With GraphicsMode "user" this applies the colours, images and button template of
    ''' UserControlStyle; in any other mode it sets only the size and graphics mode of the buttons.
    ''' The function returns no value.
    ''' </summary>
    Public Function InitializeControlStyle()

        Dim blendstyleTmp As VbPowerPack.BlendStyle = Nothing

        bEnhancedGraphics = UserControlStyle.EnhancedGraphics

        If UserControlStyle.GraphicsMode = "user" Then

            ' Matched case-insensitively; unknown names fall back to Horizontal.
            Select Case LCase(UserControlStyle.BlendStyle)
                Case "horizontal"
                    blendstyleTmp = VbPowerPack.BlendStyle.Horizontal
                Case "vertical"
                    blendstyleTmp = VbPowerPack.BlendStyle.Vertical
                Case "forwarddiagonal"
                    blendstyleTmp = VbPowerPack.BlendStyle.ForwardDiagonal
                Case "backwarddiagonal"
                    blendstyleTmp = VbPowerPack.BlendStyle.BackwardDiagonal
                Case Else
                    blendstyleTmp = VbPowerPack.BlendStyle.Horizontal
            End Select

            '\applay style when user selected
            PanelContainer.BackColor = UserControlStyle.ColorMiddle

            LabelControlName.Image = UserControlStyle.BitmapBar
            LabelControlName.ForeColor = UserControlStyle.ButtonTemplate.ForeColor

            ImageButtonCancel.Size = UserControlStyle.ButtonTemplate.Size
            ImageButtonCancel.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            ImageButtonCancel.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            ImageButtonCancel.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            ImageButtonCancel.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            ImageButtonCancel.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            ImageButtonSave.Size = UserControlStyle.ButtonTemplate.Size
            ImageButtonSave.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            ImageButtonSave.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            ImageButtonSave.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            ImageButtonSave.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            ImageButtonSave.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            LabelPlsEnterPaperKey.ForeColor = UserControlStyle.ButtonTemplate.ForeColor

            LabelDemoInfo.BackColor = UserControlStyle.ColorMiddleLight

            PaperKeyControlForPG.TextBox1.BackColor = UserControlStyle.ColorMiddleLight
            PaperKeyControlForPG.TextBox2.BackColor = UserControlStyle.ColorMiddleLight
            PaperKeyControlForPG.TextBox3.BackColor = UserControlStyle.ColorMiddleLight
            PaperKeyControlForPG.TextBox4.BackColor = UserControlStyle.ColorMiddleLight
            PaperKeyControlForPG.TextBox5.BackColor = UserControlStyle.ColorMiddleLight

        Else

            ' On this path blendstyleTmp keeps the value it got from Nothing, and the blend below
            ' is still built with it.
            ImageButtonCancel.Size = UserControlStyle.ButtonTemplate.Size
            ImageButtonCancel.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            ImageButtonSave.Size = UserControlStyle.ButtonTemplate.Size
            ImageButtonSave.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

        End If

        'set blending setting wich not support
        'fixed size blending
        BlendPanelBackground.Blend = New VbPowerPack.BlendFill(blendstyleTmp, UserControlStyle.ColorLight, UserControlStyle.ColorDark)
        ' The background blend and the logo are set in both modes; the blend uses the style's
        ' light and dark colours.
        PictureBoxSunetLogo.Image = UserControlStyle.BitmapSunsetLogo
        '\done

    End Function

#End Region

End Class
