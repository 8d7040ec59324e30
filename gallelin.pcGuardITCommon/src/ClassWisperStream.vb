Imports System.Text

''' <summary>
''' The reversible encoding of the passwords in pcGuardIT.Properties.xml: each character is mixed
''' with a key character, and the result is written as Base64. FUNC_Listen reads it back.
''' </summary>
Public Class ClassWisperStream
    Private Const _strKey As String = "pcGuardIT"

    Private Function Mix(ByVal strText As String) As String
        Dim sbResult As New StringBuilder
        For i As Integer = 0 To strText.Length - 1
            sbResult.Append(ChrW(AscW(strText.Chars(i)) Xor AscW(_strKey.Chars(i Mod _strKey.Length))))
        Next
        Return sbResult.ToString
    End Function

    Public Function FUNC_Wisper(ByVal strText As String) As String
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(Mix(strText)))
    End Function

    ''' <summary>Text that is not Base64 gives "".</summary>
    Public Function FUNC_Listen(ByVal strText As String) As String
        Try
            Return Mix(Encoding.UTF8.GetString(Convert.FromBase64String(strText)))
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
