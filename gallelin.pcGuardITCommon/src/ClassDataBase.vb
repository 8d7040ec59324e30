Imports System.Configuration
Imports System.Data.Odbc

''' <summary>
''' The ODBC helper of the enterprise server. The connection string is the appSettings value
''' "pcGuardITDataBase" of the program that hosts it.
''' </summary>
Public Class ClassDataBase
    ''' <summary>
    ''' Each OpenDataBase call replaces this connection. CloseOdbcDatabase closes whichever
    ''' connection it is given, not this field.
    ''' </summary>
    Public ConnToDb As OdbcConnection

    Public Function OpenDataBase() As Boolean
        Try
            ' Any failure while building or opening the connection returns False instead of
            ' throwing.
            ConnToDb = New OdbcConnection(ConfigurationManager.AppSettings("pcGuardITDataBase"))
            ConnToDb.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function CloseOdbcDatabase(ByVal connDataBase As OdbcConnection) As Boolean
        Try
            connDataBase.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DoesKeyExistInTable(ByVal connDataBase As OdbcConnection, ByVal strTable As String, ByVal strKeyColumn As String, ByVal strKeyValue As String) As Boolean
        ' Only the key value is bound, as the single positional ODBC parameter "?"; the table and
        ' column names are joined into the SQL text. A count of 2 gives True and 0 gives False.
        ' Exceptions here reach the caller.
        Using cmdOdbcCommand As New OdbcCommand("SELECT COUNT(*) FROM " & strTable & " WHERE " & strKeyColumn & "=?", connDataBase)
            cmdOdbcCommand.Parameters.AddWithValue("?", strKeyValue)
            Return CInt(cmdOdbcCommand.ExecuteScalar()) > 0
        End Using
    End Function
End Class
