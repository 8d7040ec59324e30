''' <summary>
''' Builds a user control that reads its version from the executing assembly's full name and then
''' fills in a license requirement for its module from that version.
''' </summary>
Public Class UserControlLicClient

    Inherits gallelin.UserControlLibrary.UserControlTemplate

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Version = Trim(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(",")(1).Replace("Version=", ""))
        ' Runs after Version is set, because the major and minor numbers are split out of that
        ' string.
        DefineLicenseRequirement()
    End Sub

#End Region

    Private Sub DefineLicenseRequirement()
        _clsModuleLicRequirement.ProduktId = "10"
        _clsModuleLicRequirement.VersionMajor = Version.Split(".")(0).ToString
        _clsModuleLicRequirement.VersionMinor = Version.Split(".")(1).ToString
        _clsModuleLicRequirement.ProduktSubId = gallelin.LicInfo.ClassLicenseInfo.enumLicenseProductSubId.pgProfessional
        _clsModuleLicRequirement.ModuleId = gallelin.LicInfo.ClassLicenseInfo.enumLicenseModuleId.ClientService
        _clsModuleLicRequirement.LicenseRequired = True
        'Add module to licensemap of produkt pcGuardIT
        _clsModuleLicRequirement.ProduktMap = AddToReqMap(_clsModuleLicRequirement.ProduktMap, 5)
    End Sub

    Public Function InitializeControlStyle()

    End Function

End Class
