''' <summary>Reads numbers written in base NumericalSystemBase (digits 0-9, then A-Z).</summary>
Public Class ClassNumericalSystem
    Private Const _strDigits As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"

    Public NumericalSystemBase As Integer = 10

    ''' <summary>A character that is no digit of the base throws an ArgumentException.</summary>
    Public Function GetDecimalNumber(ByVal strNumber As String) As Long
        Dim lngNumber As Long = 0
        For Each chDigit As Char In UCase(strNumber)
            Dim intDigit As Integer = _strDigits.IndexOf(chDigit)
            If intDigit < 0 Or intDigit >= NumericalSystemBase Then
                Throw New ArgumentException("'" & chDigit & "' is no digit of base " & NumericalSystemBase)
            End If
            lngNumber = lngNumber * NumericalSystemBase + intDigit
        Next
        Return lngNumber
    End Function
End Class
