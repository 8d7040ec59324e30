Imports gallelin.UserControlLibrary

''' <summary>Plug-ins for the Enterprise Manager's loading rules, as a module's author writes them.</summary>
Public Class FreePlugIn
    Inherits UserControlTemplate

    ''' <summary>
    ''' Module "2" declares that it needs no licence, so the loading rules should accept it without
    ''' any licence check.
    ''' </summary>
    Public Sub New()
        DisplayName = "Free Module"
        Description = "A module that needs no licence"
        _clsModuleLicRequirement.ModuleId = "2"
        _clsModuleLicRequirement.LicenseRequired = False
    End Sub

    Public Function InitializeControlStyle() As Object
        Return Nothing
    End Function
End Class

Public Class LicensedPlugIn
    Inherits UserControlTemplate

    ''' <summary>
    ''' Version 1.0, sub id "1" and module id "7" form the requirement that a licence must match,
    ''' because LicenseRequired is True.
    ''' </summary>
    Public Sub New()
        DisplayName = "Licensed Module"
        _clsModuleLicRequirement.VersionMajor = "1"
        _clsModuleLicRequirement.VersionMinor = "0"
        _clsModuleLicRequirement.ProduktSubId = "1"
        _clsModuleLicRequirement.ModuleId = "7"
        _clsModuleLicRequirement.LicenseRequired = True
    End Sub

    ''' <summary>
    ''' Adds one feature position to the product map through AddToReqMap. Call it after construction
    ''' to make the module demand further features.
    ''' </summary>
    Public Sub RequireFeature(ByVal intPosition As Integer)
        _clsModuleLicRequirement.ProduktMap = AddToReqMap(_clsModuleLicRequirement.ProduktMap, intPosition)
    End Sub

    Public Function InitializeControlStyle() As Object
        Return Nothing
    End Function
End Class

Public Class InfoPlugIn
    Inherits UserControlTemplate

    ''' <summary>
    ''' Declared without a value, so it stays Nothing unless something outside this class assigns
    ''' it.
    ''' </summary>
    Public ControlInformations() As String

    Public Sub New()
        DisplayName = "Info Module"
        _clsModuleLicRequirement.LicenseRequired = False
    End Sub

    Public Function InitializeControlStyle() As Object
        Return Nothing
    End Function
End Class

''' <summary>
''' Derives from UserControl but not from the template, so it carries no display name and no licence
''' requirement.
''' </summary>
Public Class PlainControl
    Inherits System.Windows.Forms.UserControl
End Class

Public Class FreeLicensePlugIn
    Inherits FreePlugIn

    ''' <summary>
    ''' The base constructor runs first, so module id "2" and the no-licence flag stay, and only the
    ''' display name changes.
    ''' </summary>
    Public Sub New()
        DisplayName = "Licence Module"
    End Sub
End Class
