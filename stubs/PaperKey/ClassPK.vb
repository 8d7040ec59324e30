''' <summary>
''' Stand-in for the paper-key check, whose algorithm the first commit does not hold: it refuses
''' every key, so no licence can be made, and decodes nothing.
''' </summary>
Public Class ClassPK
    Public ProductID As String = ""
    Public Major As String = ""
    Public Minor As String = ""
    Public DataQString As String = ""

    Public Function GetSilence(ByVal strKey As String) As Boolean
        Return False
    End Function
End Class
