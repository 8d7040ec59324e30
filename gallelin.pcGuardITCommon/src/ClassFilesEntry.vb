Imports System.Resources

''' <summary>
''' One file of the File Checker. Activity is a resource key of ClassFilesEntryActivityTypes, not
''' display text.
''' </summary>
<Serializable()> Public Class ClassFilesEntry
    Public FilePathAndName As String = ""
    Public Activity As String = ClassFilesEntryActivityTypes.Existant
    Public Checked As Boolean = False
End Class

Public Class ClassFilesEntryActivityTypes
    Public Const Existant As String = "FileActivityType.Existant"
    Public Const Today As String = "FileActivityType.Today"

    ''' <summary>
    ''' Returns the key whose localized text is strName; text that matches no key gives Existant.
    ''' </summary>
    Public Shared Function GetActivityTypeByName(ByVal strName As String, ByVal rmResources As ResourceManager) As String
        For Each strKey As String In New String() {Existant, Today}
            If rmResources.GetString(strKey) = strName Then
                Return strKey
            End If
        Next
        Return Existant
    End Function
End Class
