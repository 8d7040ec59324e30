' Remotable server and client objects that callers reach through a MarshalByRefObject proxy. The
' server object writes event log entries, machine details and network adapter details into the
' events, clients and clientnetwork tables over ODBC. Each of its store methods opens the shared
' connection field when it is Nothing, and on the normal path disposes it and sets it back to
' Nothing at the end. The client object writes a tray message file, reports its own assembly
' version and returns its properties as XML. ClassRemotingEvents is the serializable event record
' that is passed by value to StoreEvent.
Option Strict On
Imports System.IO
Imports System.Xml.Serialization
Imports System.Management
Imports System.Data.Odbc
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Public Class ClassServerServiceRemotingLibrary : Inherits MarshalByRefObject

    Dim clsDataBase As New ClassDataBase
    Dim clsCommon As New ClassCommon
    ''' <summary>
    ''' Shared by all three store methods. Nothing means the next store call opens a connection
    ''' through clsDataBase. A store call that finishes normally disposes the connection and resets
    ''' the field, so connections are not reused between calls.
    ''' </summary>
    Public connToDb As OdbcConnection
    ''' <summary>
    ''' GetHashCode runs on the real object behind the proxy, so two callers get the same value only
    ''' when they talk to the same server-side instance.
    ''' </summary>
    Public ReadOnly Property InstanceHash() As Integer
        Get
            Return Me.GetHashCode()
        End Get
    End Property

    ''' <summary>
    ''' ODBC binds "?" markers by position, not by name, so the order of calls to this helper must
    ''' match the order of the markers in the SQL. A Nothing value is stored as an empty string
    ''' rather than as NULL.
    ''' </summary>
    Private Shared Sub AddTextParameter(ByVal cmdOdbcCommand As OdbcCommand, ByVal strValue As String)
        cmdOdbcCommand.Parameters.AddWithValue("?", If(strValue, ""))
    End Sub

    ''' <summary>
    ''' Returns whatever clsDataBase.CloseOdbcDatabase returns. If that call throws, the function
    ''' result is never assigned and stays at its default False. The connToDb field is left as it
    ''' is.
    ''' </summary>
    Public Function CloseDataBase() As Boolean
        Dim blnSuccess As Boolean = True
        Try
            blnSuccess = clsDataBase.CloseOdbcDatabase(connToDb)
            CloseDataBase = blnSuccess
        Catch exc As Exception
            blnSuccess = False
        End Try

    End Function

    ''' <summary>
    ''' Inserts one row per call, with no duplicate check, so sending the same entry twice stores it
    ''' twice. It returns True only when the open and the insert both succeed.
    ''' </summary>
    Public Function StoreEvent(ByVal clsEventLogEntry As ClassRemotingEvents) As Boolean
        Dim blnSuccess As Boolean
        Dim cmdOdbcCommand As OdbcCommand
        Dim strSql As String
        Dim strFields As String = ""
        Dim strValues As String = ""
        strSql = ""
        blnSuccess = True

        Try
            ' The connection is opened only when no earlier call left one open. If OpenDataBase
            ' fails, blnSuccess becomes False and the method returns False without building any
            ' SQL.
            If connToDb Is Nothing Then
                blnSuccess = clsDataBase.OpenDataBase()
                connToDb = clsDataBase.ConnToDb
            End If
            If blnSuccess = True Then
                strFields = strFields & "EventLogType,"
                strFields = strFields & "SendingMachineName,"
                strFields = strFields & "EntryType,"
                strFields = strFields & "[DateTime],"
                strFields = strFields & "Source,"
                strFields = strFields & "Category,"
                strFields = strFields & "EventID,"
                strFields = strFields & "UserName,"
                strFields = strFields & "MachineName,"
                strFields = strFields & "Message"
                strValues = strValues & "?, "
                strValues = strValues & "?, "
                strValues = strValues & "?, "
                strValues = strValues & "?, "
                strValues = strValues & "?, "
                strValues = strValues & "?,"
                strValues = strValues & "?,"
                strValues = strValues & "?,"
                strValues = strValues & "?,"
                strValues = strValues & "?"
                ' The result is "INSERT INTO events (EventLogType,...,Message) VALUES (?, ..., ?)"
                ' with ten columns and ten markers. [DateTime] is bracketed so the driver reads it
                ' as a column name.
                strSql = "INSERT INTO events (" & strFields & ") VALUES (" & strValues & ")"
                cmdOdbcCommand = New OdbcCommand(strSql, connToDb)
                AddTextParameter(cmdOdbcCommand, clsEventLogEntry.EventLogType)
                AddTextParameter(cmdOdbcCommand, clsEventLogEntry.SendingMachine)
                AddTextParameter(cmdOdbcCommand, clsEventLogEntry.EntryType)
                ' The entry's date text is rewritten by ClassCommon into the format the table
                ' stores, before it is bound.
                AddTextParameter(cmdOdbcCommand, clsCommon.ConvertDateStringToInternalFormat(clsEventLogEntry.DateTime))
                AddTextParameter(cmdOdbcCommand, clsEventLogEntry.Source)
                AddTextParameter(cmdOdbcCommand, clsEventLogEntry.Category)
                AddTextParameter(cmdOdbcCommand, clsEventLogEntry.EventID)
                AddTextParameter(cmdOdbcCommand, clsEventLogEntry.UserName)
                AddTextParameter(cmdOdbcCommand, clsEventLogEntry.MachineName)
                AddTextParameter(cmdOdbcCommand, clsEventLogEntry.Message)
                cmdOdbcCommand.ExecuteNonQuery()
                connToDb.Dispose()
                ' The next call on this object opens a new connection.
                connToDb = Nothing
                cmdOdbcCommand.Dispose()
            End If
            StoreEvent = blnSuccess
        Catch exc As Exception
            blnSuccess = False
        End Try
    End Function

    ''' <summary>
    ''' Upserts one row keyed by NetworkName. If the name is missing, a row with only the name and
    ''' an entry time is inserted first. The UPDATE then always runs to fill in or refresh every
    ''' detail column.
    ''' </summary>
    Public Function StoreClient(ByVal clsMachineInfo As ClassMachineInfo) As Boolean
        Dim blnSuccess As Boolean
        Dim cmdOdbcCommand As OdbcCommand
        Dim cmdUpdate As OdbcCommand
        Dim strSqlFields As String = ""
        Dim strSqlValues As String = ""
        Dim strSql As String = ""
        Dim strInsertDateTime As String = ""
        blnSuccess = True
        cmdOdbcCommand = New OdbcCommand
        cmdUpdate = New OdbcCommand


        Try
            ' A name that is empty or only spaces skips all database work, and the method returns
            ' True.
            If Trim(clsMachineInfo.NetworkName) <> "" Then
                If connToDb Is Nothing Then
                    blnSuccess = clsDataBase.OpenDataBase
                    connToDb = clsDataBase.ConnToDb
                Else
                    blnSuccess = True
                End If
                If blnSuccess = True Then
                    ' The key check uses the same open connection, so it sees rows that earlier
                    ' calls committed.
                    If clsDataBase.DoesKeyExistInTable(connToDb, "clients", "NetworkName", clsMachineInfo.NetworkName) = False Then
                        ' EntryDateTime records when the row was first created, using the server's
                        ' clock. It is built from the short date and long time strings, then
                        ' converted by ClassCommon.
                        strInsertDateTime = clsCommon.ConvertDateStringToInternalFormat(Now.ToShortDateString() & " " & Now.ToLongTimeString)
                        strSql = "INSERT INTO clients ( NetworkName,EntryDateTime ) VALUES (?,? )"
                        ' After an insert failure the UPDATE still runs, and the method returns
                        ' False.
                        Try
                            cmdOdbcCommand.Connection = connToDb
                            cmdOdbcCommand.CommandText = strSql
                            AddTextParameter(cmdOdbcCommand, clsMachineInfo.NetworkName)
                            AddTextParameter(cmdOdbcCommand, strInsertDateTime)
                            cmdOdbcCommand.ExecuteNonQuery()
                            cmdOdbcCommand.Dispose()
                        Catch exOdbc As Exception
                            blnSuccess = False
                        End Try
                    End If

                    ' NetworkName is both set and used in the WHERE clause. Setting it to the same
                    ' value leaves the key unchanged.
                    strSqlValues = strSqlValues & "NetworkName=?, "
                    strSqlValues = strSqlValues & "IpAddress=?, "
                    strSqlValues = strSqlValues & "OsType=?, "
                    strSqlValues = strSqlValues & "OsVersion=?, "
                    strSqlValues = strSqlValues & "AmountOfRam=?, "
                    strSqlValues = strSqlValues & "SystemType=?, "
                    strSqlValues = strSqlValues & "Version=?, "
                    strSqlValues = strSqlValues & "PaperKey=?, "
                    strSqlValues = strSqlValues & "LastConnectDateTime=?"

                    strSql = "UPDATE clients SET " & strSqlValues & " WHERE NetworkName=?"
                    ' There are ten bindings for ten markers: nine for the SET list, then
                    ' NetworkName again for the WHERE clause.
                    AddTextParameter(cmdUpdate, clsMachineInfo.NetworkName)
                    AddTextParameter(cmdUpdate, clsMachineInfo.IpAddress)
                    AddTextParameter(cmdUpdate, clsMachineInfo.OsType)
                    AddTextParameter(cmdUpdate, clsMachineInfo.OsVersion)
                    AddTextParameter(cmdUpdate, clsMachineInfo.AmountOfRam)
                    AddTextParameter(cmdUpdate, clsMachineInfo.SystemType)
                    AddTextParameter(cmdUpdate, clsMachineInfo.Version)
                    AddTextParameter(cmdUpdate, clsMachineInfo.PaperKey)
                    ' LastConnectDateTime comes from the client's data, unlike EntryDateTime,
                    ' which is taken from the server clock.
                    AddTextParameter(cmdUpdate, clsCommon.ConvertDateStringToInternalFormat(clsMachineInfo.LastConnectDateTime))
                    AddTextParameter(cmdUpdate, clsMachineInfo.NetworkName)
                    ' An update error makes the method return False too.
                    Try
                        cmdUpdate.Connection = connToDb
                        cmdUpdate.CommandText = strSql
                        cmdUpdate.ExecuteNonQuery()
                        cmdUpdate.Dispose()
                    Catch exOdbc As Exception
                        blnSuccess = False
                    End Try
                    ' This runs even when the insert or the update failed, so the next call always
                    ' starts with a fresh connection.
                    connToDb.Dispose()
                    connToDb = Nothing
                End If
            End If
            StoreClient = blnSuccess
        Catch exc As Exception
            blnSuccess = False
        End Try
    End Function

    ''' <summary>
    ''' Runs the same insert-then-update sequence as StoreClient, keyed by MacAddress instead of
    ''' NetworkName. There is no blank-key check, so an empty MAC address is inserted and updated
    ''' like any other.
    ''' </summary>
    Public Function StoreNetworkInfo(ByVal clsNetworkInfo As ClassNetworkInfo) As Boolean
        Dim blnSuccess As Boolean
        Dim cmdOdbcCommand As OdbcCommand
        Dim cmdUpdate As OdbcCommand
        Dim strSqlFields As String = ""
        Dim strSqlValues As String = ""
        Dim strSql As String = ""
        Dim strInsertDateTime As String = ""

        blnSuccess = True
        cmdOdbcCommand = New OdbcCommand
        cmdUpdate = New OdbcCommand

        Try
            If connToDb Is Nothing Then
                blnSuccess = clsDataBase.OpenDataBase
                connToDb = clsDataBase.ConnToDb
            Else
                blnSuccess = True
            End If
            If blnSuccess = True Then
                If clsDataBase.DoesKeyExistInTable(connToDb, "clientnetwork", "MacAddress", clsNetworkInfo.MacAddress) = False Then
                    strInsertDateTime = clsCommon.ConvertDateStringToInternalFormat(Now.ToShortDateString() & " " & Now.ToLongTimeString)
                    strSql = "INSERT INTO clientnetwork ( MacAddress,EntryDateTime ) VALUES (?,? )"
                    Try
                        cmdOdbcCommand.Connection = connToDb
                        cmdOdbcCommand.CommandText = strSql
                        AddTextParameter(cmdOdbcCommand, clsNetworkInfo.MacAddress)
                        AddTextParameter(cmdOdbcCommand, strInsertDateTime)
                        cmdOdbcCommand.ExecuteNonQuery()
                        cmdOdbcCommand.Dispose()
                    Catch exOdbc As Exception
                        blnSuccess = False
                    End Try
                End If


                strSqlValues = strSqlValues & "MacAddress=?, "
                strSqlValues = strSqlValues & "NetworkName=?, "
                strSqlValues = strSqlValues & "Description=?, "
                strSqlValues = strSqlValues & "IpAddress=?, "
                strSqlValues = strSqlValues & "IpV6Address=?, "
                strSqlValues = strSqlValues & "SubnetMask=?, "
                strSqlValues = strSqlValues & "StandardGateway=?, "
                strSqlValues = strSqlValues & "DhcpActive=?, "
                strSqlValues = strSqlValues & "UpdateDateTime=?"

                strSql = "UPDATE clientnetwork SET " & strSqlValues & " WHERE MacAddress=?"
                ' The eleventh binding repeats MacAddress for the WHERE clause. The order must
                ' follow the SET list above.
                AddTextParameter(cmdUpdate, clsNetworkInfo.MacAddress)
                AddTextParameter(cmdUpdate, clsNetworkInfo.NetworkName)
                AddTextParameter(cmdUpdate, clsNetworkInfo.Description)
                AddTextParameter(cmdUpdate, clsNetworkInfo.IpAddress)
                AddTextParameter(cmdUpdate, clsNetworkInfo.IpV6Address)
                AddTextParameter(cmdUpdate, clsNetworkInfo.SubnetMask)
                AddTextParameter(cmdUpdate, clsNetworkInfo.StandardGateway)
                AddTextParameter(cmdUpdate, clsNetworkInfo.DhcpActive)
                AddTextParameter(cmdUpdate, clsCommon.ConvertDateStringToInternalFormat(Now.ToShortDateString() & " " & Now.ToLongTimeString))
                AddTextParameter(cmdUpdate, clsNetworkInfo.MacAddress)
                Try
                    cmdUpdate.Connection = connToDb
                    cmdUpdate.CommandText = strSql
                    cmdUpdate.ExecuteNonQuery()
                    cmdUpdate.Dispose()
                Catch exOdbc As Exception
                    blnSuccess = False
                End Try
                connToDb.Dispose()
                connToDb = Nothing
            End If
            StoreNetworkInfo = blnSuccess
        Catch exc As Exception
            blnSuccess = False
        End Try
    End Function


End Class

''' <summary>
''' Exposed by the client side. Each method works only on local files and on this assembly, with no
''' database.
''' </summary>
Public Class ClassClientRemotingLibrary : Inherits MarshalByRefObject

    Dim clsCommon As New ClassCommon
    Public ReadOnly Property InstanceHash() As Integer
        Get
            Return Me.GetHashCode()
        End Get
    End Property

    ''' <summary>
    ''' Overwrites the tray message file in the Temp folder under the startup directory, because
    ''' append is False. Any error, such as a missing Temp folder, is swallowed. The function result
    ''' is never assigned, so callers get False.
    ''' </summary>
    Public Function ShowNotificationText(ByVal strNotificationText As String) As Boolean
        Try
            Dim swSystemTrayMessage As New StreamWriter(Application.StartupPath & "\Temp\" & "pcGuardIT.SysTrayMessage.txt", False)
            swSystemTrayMessage.Write(strNotificationText)
            swSystemTrayMessage.Close()
            swSystemTrayMessage = Nothing
        Catch exc As Exception

        End Try

    End Function

    Public Function GetClientVersion() As String
        Dim strVersion As String
        Dim arrayChars(0) As Char
        Dim arraySplitted() As String

        strVersion = System.Reflection.Assembly.GetExecutingAssembly().FullName
        arrayChars(0) = ","c
        arraySplitted = strVersion.Split(arrayChars)
        GetClientVersion = Trim(arraySplitted(1).Replace("Version=", ""))
    End Function

    ''' <summary>
    ''' Returns the loaded properties serialized as XML text. If loading or serializing throws, the
    ''' message goes to debug output and the return value is whatever the writer already holds,
    ''' possibly an empty string.
    ''' </summary>
    Public Function GetClientProperties() As String
        Dim clsPcGuardITProperties As New ClassPcGuardITProperties
        Dim xmlSerialize As System.Xml.Serialization.XmlSerializer
        Dim writer As New StringWriter()

        Try
            clsPcGuardITProperties.LoadProperties()
            xmlSerialize = New XmlSerializer(clsPcGuardITProperties.GetType)
            xmlSerialize.Serialize(writer, clsPcGuardITProperties)
            writer.Close()
        Catch exc As Exception
            Debug.Print(exc.Message)
        End Try
        ' StringWriter keeps its buffer after Close, so ToString still returns the XML.
        GetClientProperties = writer.ToString

    End Function

End Class

''' <summary>
''' Marked Serializable so it crosses the remoting boundary as a copy. It adds the log type and the
''' sending machine to the inherited event fields.
''' </summary>
<Serializable()> _
Public Class ClassRemotingEvents : Inherits ClassEventLogEntry
    Public EventLogType As String = ""
    Public SendingMachine As String = ""
End Class
