Option Explicit
Option Strict Off
''' <summary>
''' Control- und Main-Plugins haben ein gemeinsames Interface, und werden von 
''' Dieser Klasse abgeleitet
''' </summary>
Public Class UserControlTemplate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each plugin control owns its own style instance, which in turn creates an ImageButton.
    ''' </summary>
    Public UserControlStyle As New ClassUserControlStyle

#Region " Windows Form Designer generierter Code "

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form Designer erforderlich.
        InitializeComponent()
    End Sub

#End Region

#Region "Variablen"
    Protected _strCaption As String = "PlugIn"
    Protected _strDescription As String = "PlugIn Description"
    Protected _strVersion As String = ""
    ''' <summary>
    ''' Starts False, so a control shown before ValidateLicense has returned True disposes
    ''' itself.
    ''' </summary>
    Protected _bLicenseIsValid As Boolean = False
    Protected _clsModuleLicRequirement As New LicInfo.ClassLicenseInfo
    Protected _clsModuleLicInformation As New LicInfo.ClassLicenseInfo
#End Region

#Region "Events"
    Public Event RefreshLicenseClicked(ByVal _strPluginName As String, ByVal _strModuleID As String)
#End Region

#Region "Properties"
    <System.ComponentModel.LocalizableAttribute(True)> _
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.BrowsableAttribute(True)> _
    Public Property DisplayName() As String
        Get
            Return Me._strCaption
        End Get
        Set(ByVal Value As String)
            Me._strCaption = Value
        End Set
    End Property
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.LocalizableAttribute(True)> _
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    <System.ComponentModel.BrowsableAttribute(True)> _
    Public Property Description() As String
        Get
            Return Me._strDescription
        End Get
        Set(ByVal Value As String)
            Me._strDescription = Value
        End Set
    End Property

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    <System.ComponentModel.BrowsableAttribute(True)> _
    Public Property Version() As String
        Get
            Return Me._strVersion
        End Get
        Set(ByVal Value As String)
            Me._strVersion = Value
        End Set
    End Property


    <System.ComponentModel.BrowsableAttribute(False)> _
    Public ReadOnly Property ModuleLicenceRequirement() As LicInfo.ClassLicenseInfo
        Get
            Return Me._clsModuleLicRequirement
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False)> _
    Public ReadOnly Property ModuleNeedsOwnLicense() As Boolean
        Get
            Return Me._clsModuleLicRequirement.LicenseRequired
        End Get
    End Property

    ''' <summary>
    ''' The setter replaces the whole object. ValidateLicense writes LicenseCount onto whichever
    ''' object is held at that time.
    ''' </summary>
    Public Property ModuleLicenseInformation() As LicInfo.ClassLicenseInfo
        Get
            Return Me._clsModuleLicInformation
        End Get
        Set(ByVal Value As LicInfo.ClassLicenseInfo)
            Me._clsModuleLicInformation = Value
        End Set
    End Property

#End Region

#Region "Methoden"
    ''' <summary>
    ''' sorgt dafür, dass der Status des PlugIns im ausklappmenu angezeigt wird
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _strCaption
    End Function

    ''' <summary>
    ''' Hilfsfunktion, markiert eine LicenseMap
    ''' </summary>
    Public Function AddToReqMap(ByVal strReqMap As String, ByVal intPosition As Integer) As String
        ' intPosition is 1-based and the string length never changes. For example,
        ' AddToReqMap("0000", 2) returns "0*00".
        Mid(strReqMap, intPosition, 1) = "*"
        Return strReqMap
    End Function

    ''' <summary>
    ''' p´prüft ob für dieses Control eine gültige Lizenz vorliegt, oder abgestellt werden muss
    ''' </summary>
    ''' <returns>True, wenn alles gut ist, sonst false</returns>
    Public Function ValidateLicense() As Boolean
        ' Starts True and every check can only clear it, so all checks run and any single
        ' failure makes the licence invalid.
        _bLicenseIsValid = True

        Dim intCounter As Integer = 0
        ' This is a local copy of the requirement map. Since strings are immutable, the Mid
        ' edits below never change the requirement's ProduktMap.
        Dim strMap As Object = _clsModuleLicRequirement.ProduktMap
        ' A module that needs no licence is always valid and gets a count of "0".
        If _clsModuleLicRequirement.LicenseRequired = True Then
            'die Major Version Prüfen
            If (_clsModuleLicInformation.VersionMajor <> _clsModuleLicRequirement.VersionMajor) Then
                _bLicenseIsValid = False
            End If

            'die Minor Version muss passen
            If (_clsModuleLicInformation.VersionMinor <> _clsModuleLicRequirement.VersionMinor) Then
                _bLicenseIsValid = False
            End If

            'prüfen ob die Karte stimmt
            'prüfen ob das Module zur Produktlizenz passt:
            '   das erste mal, wegen Produktvergleich
            '   das zweite mal, wegen Zählung der Spezielllizenzen
            If (Mid(_clsModuleLicInformation.ProduktMap, CInt(_clsModuleLicRequirement.ModuleId), 1) <> "1") Then
                _bLicenseIsValid = False
            End If
            'die Lizenz prüfen
            ' das theoretisch bestmöglich resultat muss bekannt sein
            ' vorhanden muss dasselbe oder mehr sein 
            ' fehlt etwas davon, dann ungültig
            If (_clsModuleLicRequirement.ProduktSubId > _clsModuleLicInformation.ProduktSubId) Then
                _bLicenseIsValid = False
            End If

            ' Positions the licence grants become "1". Any "*" left by AddToReqMap marks a
            ' required feature that is missing. For example, requirement "0*0*" with licence
            ' "0100" becomes "010*", which is rejected. Only positions 1 to 63 are filled.
            For intCounter = 1 To 63
                If Mid(_clsModuleLicInformation.ProduktMap, intCounter, 1) = "1" Then
                    'stimmt die Lizenz oder fehlen Funktionen?
                    Mid(strMap, intCounter, 1) = "1"
                End If
            Next
            If InStr(CStr(strMap), "*") > 0 Then
                'Mangelhafte Lizenz
                _bLicenseIsValid = False
            End If

            ' An invalid licence leaves LicenseCount at its previous value.
            If _bLicenseIsValid = True Then
                'die Menge der Specialanwahlen festellen
                Dim Spliter As String()
                ' The count map is indexed from 0 by the same ModuleId, unlike the 1-based
                ' ProduktMap. For example, "5;3;7" with ModuleId 1 gives "3". A missing entry,
                ' or any other error, gives "0".
                Spliter = Split(LCase(_clsModuleLicInformation.LicenseCountMap), ";")
                Try
                    _clsModuleLicInformation.LicenseCount = Spliter(CInt(_clsModuleLicRequirement.ModuleId))
                Catch
                    _clsModuleLicInformation.LicenseCount = CStr(0)
                End Try
            End If
        Else
            _clsModuleLicInformation.LicenseCount = CStr(0)
        End If

        Return _bLicenseIsValid
    End Function

    ''' <summary>
    ''' neue Version des refresh License events, wird nach Möglichkeit gefeurt
    ''' </summary>
    Public Sub FireRefreshLicenseEvent(ByVal _strPluginName As String, ByVal _strModuleID As String)
        ' An empty or Nothing plugin name compares equal to "" in VB, so no event is raised.
        If _strPluginName <> "" Then
            RaiseEvent RefreshLicenseClicked(_strPluginName, _strModuleID)
        End If
    End Sub

    Private Sub UserControlTemplate_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Disposes itself when shown without a valid licence. If validity changes while
        ' visible, nothing happens until the next visibility change.
        If Me.Visible = True AndAlso _bLicenseIsValid = False Then
            Me.Dispose()
        End If
    End Sub
#End Region
End Class
