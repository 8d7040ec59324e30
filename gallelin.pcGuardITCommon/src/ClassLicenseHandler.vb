Imports System.IO
Imports System.Xml.Serialization
Imports gallelin.LicInfo

''' <summary>
''' Keeps the licence record in pcGuardIT.License.xml beside the exe. Without that file the
''' record is a new, unlicensed one.
''' </summary>
Public Class ClassLicenseHandler
    Private Const _strLicenseFile As String = "pcGuardIT.License.xml"

    Public Function LoadLicense(ByVal strStartupPath As String) As ClassLicenseInfo
        Dim xs As New XmlSerializer(GetType(ClassLicenseInfo))
        Try
            Using fs As New FileStream(strStartupPath & "\" & _strLicenseFile, FileMode.Open, FileAccess.Read)
                Return CType(xs.Deserialize(fs), ClassLicenseInfo)
            End Using
        Catch ex As Exception
            Return New ClassLicenseInfo
        End Try
    End Function

    Public Sub SaveLicense(ByVal strStartupPath As String, ByVal clsLicenseInfo As ClassLicenseInfo)
        Dim xs As New XmlSerializer(GetType(ClassLicenseInfo))
        Using fs As New FileStream(strStartupPath & "\" & _strLicenseFile, FileMode.Create)
            xs.Serialize(fs, clsLicenseInfo)
        End Using
    End Sub
End Class
