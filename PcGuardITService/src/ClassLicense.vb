Option Strict Off
Option Explicit On 

Imports gallelin.LicInfo

Friend Class ClassLicense
    Friend _bLicenseIsValid As Boolean = False

    ' Requirements of the app
    Private _clsModuleLicRequirement As New ClassLicenseInfo
    ' Informations of the app from lic file/registration
    Friend _clsModuleLicInformation As New ClassLicenseInfo

    Friend Version As String = Trim(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(",")(1).Replace("Version=", ""))

    Sub New()
        DefineLicenseRequirement()
    End Sub


    Private Sub DefineLicenseRequirement()
        ' defines the requirements of this application
        ' ProduktId of pcGuardIT = "10"
        _clsModuleLicRequirement.ProduktId = "10"
        ' Versions of pcGuardIT
        _clsModuleLicRequirement.VersionMajor = Version.Split(".")(0).ToString
        _clsModuleLicRequirement.VersionMinor = Version.Split(".")(1).ToString
        ' Edition of pcGuardIT ( 1 = Demo or nothing = Demo
        _clsModuleLicRequirement.ProduktSubId = 1
        _clsModuleLicRequirement.ModuleId = 5
        _clsModuleLicRequirement.LicenseRequired = True

    End Sub


    Public Function ValidateLicense() As Boolean
        ' compares license info and requirements of the module
        ' if license ok = true
        Dim i As Integer
        Dim strSerial As Object
        ' Starts as valid and each failed check sets it to False. All checks still run.
        _bLicenseIsValid = True
        i = 0

        strSerial = _clsModuleLicRequirement.ProduktMap

        If _clsModuleLicRequirement.LicenseRequired = True Then
            ' check version
            If _clsModuleLicInformation.VersionMajor <> _clsModuleLicRequirement.VersionMajor Then
                _bLicenseIsValid = False
            End If
            If _clsModuleLicInformation.VersionMinor <> _clsModuleLicRequirement.VersionMinor Then
                _bLicenseIsValid = False
            End If
            'check module license
            ' ModuleId = 1 => First digit
            If Mid(_clsModuleLicInformation.ProduktMap, _clsModuleLicRequirement.ModuleId, 1) <> "1" Then
                _bLicenseIsValid = False
            End If
            ' check subversion
            If _clsModuleLicRequirement.ProduktSubId > _clsModuleLicInformation.ProduktSubId Then
                _bLicenseIsValid = False
            End If
            ' check modulelicense against main license
            i = 1
            ' Copies every "1" of the licence map onto the required map, positions 1 to 63. A "*"
            ' that no "1" covers then marks the licence as not valid.
            Do While i <= 63
                If Mid(_clsModuleLicInformation.ProduktMap, i, 1) = "1" Then
                    Mid(strSerial, i, 1) = "1"
                End If
                i = i + 1
            Loop

            ' if any * in string => issue with license ( illegal license )
            If InStr(strSerial, "*") > 0 Then
                _bLicenseIsValid = False
            End If

            If _bLicenseIsValid Then
                ' then calculate licenses left
                Dim sLicenseCount() As String
                ' Count field in license string is seperated with ";" sign
                sLicenseCount = Split(LCase(_clsModuleLicInformation.LicenseCountMap), ";")
                Try

                    ' Split is 0-based, so ModuleId 5 reads the sixth field. For "0;0;0;0;0;3"
                    ' that is "3", and a missing field gives 0.
                    _clsModuleLicInformation.LicenseCount = sLicenseCount(_clsModuleLicRequirement.ModuleId)
                Catch
                    _clsModuleLicInformation.LicenseCount = 0
                End Try

            End If
        Else
            ' no license required so we might use all functions
            ' depends on the license requirements of the module
            ' eg. a free module - free to download and use
            _clsModuleLicInformation.LicenseCount = 0

        End If

        Return _bLicenseIsValid
    End Function
End Class
