Imports System
Imports System.IO
Imports System.ServiceProcess
Imports System.Configuration
Imports System.Configuration.Install
Imports System.ComponentModel
Imports System.Collections
Imports System.Data
Imports System.Diagnostics
Imports System.Web
Imports System.Threading
Imports System.Windows.Forms
''' <summary>
''' Watches one Windows event log and turns each new entry into a ClassEventLogEntry. Each entry is
''' looked up in a filter collection keyed by GenerateEventLogIndex, and checked entries go to a
''' mail queue, the enterprise remoting server and syslog, according to the Comm flags in
''' pcGuardITProperties. The mail queue is written to and read back from an XML file under Temp.
''' </summary>
Public Class ClassEventLogEventHandler

    'Classe for handling Events
    Private _RemotingClient As New gallelin.pcGuardITCommon.ClassRemotingClient
    ''' <summary>
    ''' Shared by every instance. CreateEventLogHandler and ResetEventLogHandler replace it with a
    ''' new unsignalled event, and EventLogHandler sets it once after each entry it handles.
    ''' </summary>
    Shared signal As AutoResetEvent
    ''' <summary>
    ''' Entries waiting for mail, added only while CommSendEmail is true. ResetEventLogCollection
    ''' and LoadEventLogEntries replace the object rather than clearing it, so a caller still
    ''' holding the old reference keeps the old items.
    ''' </summary>
    Public glColEventLog As New Collection
    ''' <summary>
    ''' Keyed by GenerateEventLogIndex. Each key holds the Checked and Urgent settings that
    ''' EventLogHandler applies to matching new entries.
    ''' </summary>
    Private glColEventLogFilter As New Collection
    ''' <summary>
    ''' Set by CreateEventLogHandler and used to build both the temporary and the configuration file
    ''' names.
    ''' </summary>
    Private _strMyLogFileName As String
    Private _clsProperties As New gallelin.pcGuardITCommon.ClassPcGuardITProperties
    ''' <summary>
    ''' Decides whether SendSyslogMessage sends the real message text or a fixed replacement.
    ''' </summary>
    Private _bValLic As Boolean = False
    Private myNewLog As EventLog


    Public ReadOnly Property LogFileName() As String
        Get
            Return _strMyLogFileName
        End Get
    End Property

    Public Property pcGuardITProperties() As gallelin.pcGuardITCommon.ClassPcGuardITProperties
        Get
            Return _clsProperties
        End Get
        Set(ByVal Value As gallelin.pcGuardITCommon.ClassPcGuardITProperties)
            _clsProperties = Value
        End Set
    End Property


    Public Property bVaL() As Boolean
        Get
            Return _bValLic
        End Get
        Set(ByVal Value As Boolean)
            _bValLic = Value
        End Set
    End Property

    ''' <summary>
    ''' Empties the queue in memory and truncates its temporary XML file to zero length.
    ''' FileMode.Truncate throws if the file does not exist, and that error is swallowed.
    ''' </summary>
    Public Sub ResetEventLogCollection()
        glColEventLog = New Collection
        Try
            Dim ResetFile As New FileStream(Application.StartupPath & "\Temp\pcGuardIT.EventLogTemporary." & _strMyLogFileName & ".xml", FileMode.Truncate)
            ResetFile.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Relies on CreateEventLogHandler having set the log name first.
    ''' </summary>
    Public Sub ReloadEventLogFilter()
        Call LoadEventLogEntries(_strMyLogFileName, True)
    End Sub



    ''' <summary>
    ''' Sets the name, then loads the filter and then the queued entries from the temporary file,
    ''' and only then subscribes. Because of this order, the first EntryWritten already finds the
    ''' filter in place. EnableRaisingEvents must be True or EntryWritten never fires.
    ''' </summary>
    Public Sub CreateEventLogHandler(ByVal _strEventLog As String)

        myNewLog = New EventLog
        _strMyLogFileName = _strEventLog

        myNewLog.Log = _strMyLogFileName

        'Load Event Log Entries
        Call LoadEventLogEntries(_strEventLog, True)
        Call LoadEventLogEntries(_strEventLog, False)

        AddHandler myNewLog.EntryWritten, AddressOf EventLogHandler
        myNewLog.EnableRaisingEvents = True
        signal = New AutoResetEvent(False)
    End Sub

    ''' <summary>
    ''' Detaches the handler before disposing the old EventLog so it cannot call EventLogHandler
    ''' again, then attaches a new EventLog to the same log. The collections are left as they are.
    ''' </summary>
    Private Sub ResetEventLogHandler()

        RemoveHandler myNewLog.EntryWritten, AddressOf EventLogHandler
        myNewLog.EnableRaisingEvents = False
        myNewLog.Dispose()

        myNewLog = New EventLog

        myNewLog.Log = _strMyLogFileName

        AddHandler myNewLog.EntryWritten, AddressOf EventLogHandler
        myNewLog.EnableRaisingEvents = True
        signal = New AutoResetEvent(False)

    End Sub


    ''' <summary>
    ''' Runs for each entry written to the watched log. It converts the entry, applies the filter,
    ''' sends it to the enabled outputs and then sets signal. It starts with Checked True and Urgent
    ''' False.
    ''' </summary>
    Private Sub EventLogHandler(ByVal source As Object, ByVal e As EntryWrittenEventArgs)
        Dim bCheckedValue As Boolean = True
        Dim bUrgent As Boolean = False
        Dim clsEventLogEntry As gallelin.pcGuardITCommon.ClassEventLogEntry
        Dim clsFilterEventLog As gallelin.pcGuardITCommon.ClassEventLogEntry
        Dim strEventLogIndex As String = ""


        'Check EventLog Entry
        If InStr(e.Entry.TimeGenerated.ToString, "1970") > 0 Then
            'Bug in dotnet, reset eventlog handler
            Call ResetEventLogHandler()
        End If

        'Add new Eventlogentry from Eventlog
        clsEventLogEntry = AddEventLogEntry(e.Entry)

        'Get Filter
        Try
            ' Builds the key the same way LoadEventLogEntries does, with the same
            ' UserNameForEventLogFilter flag. If the key is not in the filter, Collection.Item
            ' throws and the catch leaves the defaults, so unknown entries are forwarded and are
            ' not urgent.
            strEventLogIndex = GenerateEventLogIndex(clsEventLogEntry, _clsProperties.UserNameForEventLogFilter)
            clsFilterEventLog = CType(glColEventLogFilter.Item(strEventLogIndex), gallelin.pcGuardITCommon.ClassEventLogEntry)
            bCheckedValue = clsFilterEventLog.Checked
            bUrgent = clsFilterEventLog.Urgent
            clsEventLogEntry.Urgent = bUrgent
        Catch
        End Try

        ' An entry the filter marks unchecked skips mail, remoting and syslog alike.
        If bCheckedValue Then

            ' Check whether Command Send Email is true or not
            If _clsProperties.CommSendEmail = True Then
                glColEventLog.Add(clsEventLogEntry)
            End If

            ' Check whether Remoting is true or not
            If _clsProperties.CommRemoting = True Then
                ' call the EventClient in the RemotingClass
                Call EventClient(clsEventLogEntry, _strMyLogFileName)
            End If

            ' Check whether CommSyslog is true or not
            If _clsProperties.CommSyslog = True Then

                Call SendSyslogMessage(clsEventLogEntry, _strMyLogFileName)
            End If
        End If

        ' The urgent flag depends only on mail being enabled and the filter's Urgent value, not on
        ' Checked. An unchecked but urgent entry still creates the flag file.
        If _clsProperties.CommSendEmail = True Then
            'Check for urgent message
            If bUrgent Then
                Call CreateUrgentFlagFile()
            End If

        End If

        signal.Set()
    End Sub

    ''' <summary>
    ''' Adds one row per queued entry to a DataSet shaped by the shared schema and writes it to the
    ''' temporary file that LoadEventLogEntries reads. An empty queue writes a file with no rows. It
    ''' returns False if reading the schema, filling the rows or writing fails.
    ''' </summary>
    Public Function SaveEventLogEntries() As Boolean
        Dim bRetVal As Boolean = True

        Try
            Dim dsData As New DataSet
            Dim rowData As DataRow
            Dim clsEventLogEntry As gallelin.pcGuardITCommon.ClassEventLogEntry
            dsData.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.EventLogConfiguration.xsd")
            For Each clsEventLogEntry In glColEventLog
                rowData = dsData.Tables(0).NewRow
                rowData.Item("EntryType") = clsEventLogEntry.EntryType
                rowData.Item("DateTime") = clsEventLogEntry.DateTime
                rowData.Item("Source") = clsEventLogEntry.Source
                rowData.Item("Category") = clsEventLogEntry.Category
                rowData.Item("EventID") = clsEventLogEntry.EventID
                rowData.Item("UserName") = clsEventLogEntry.UserName
                rowData.Item("MachineName") = clsEventLogEntry.MachineName
                rowData.Item("Checked") = clsEventLogEntry.Checked
                rowData.Item("Message") = clsEventLogEntry.Message
                rowData.Item("Urgent") = clsEventLogEntry.Urgent
                dsData.Tables(0).Rows.Add(rowData)
            Next

            Try
                ' Replaces the file's earlier contents with the whole current queue.
                dsData.WriteXml(Application.StartupPath & "\Temp\pcGuardIT.EventLogTemporary." & _strMyLogFileName & ".xml")
            Catch
                bRetVal = False
            End Try


        Catch
            bRetVal = False
        End Try

        Return bRetVal

    End Function

    ''' <summary>
    ''' When _bLoadFilter is True, it reads the configuration file into the keyed filter collection.
    ''' When False, it reads the temporary file into the mail queue. The target collection is
    ''' replaced before reading, so a missing or unreadable file leaves it empty, because the failed
    ''' ReadXml leaves the table with no rows.
    ''' </summary>
    Public Sub LoadEventLogEntries(ByVal _strEventLog As String, ByVal _bLoadFilter As Boolean)
        Dim ds As New DataSet
        Dim clsEventLogEntry As gallelin.pcGuardITCommon.ClassEventLogEntry
        Dim i As Integer = 0
        Dim strEventLogEntry As String = ""
        Dim strFileName As String = ""

        'Reset Collection
        If _bLoadFilter = False Then
            glColEventLog = New Collection
            strFileName = Application.StartupPath & "\Temp\pcGuardIT.EventLogTemporary." & _strEventLog & ".xml"
        Else
            glColEventLogFilter = New Collection
            strFileName = Application.StartupPath & "\pcGuardIT.EventLogConfiguration." & _strEventLog & ".xml"
        End If

        Try

            ds.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.EventLogConfiguration.xsd")

            Try
                ds.ReadXml(strFileName)
            Catch
            End Try

            ' A row with an empty or badly typed column is skipped, and the later rows still load.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                Try
                    clsEventLogEntry = New gallelin.pcGuardITCommon.ClassEventLogEntry
                    clsEventLogEntry.EntryType = ds.Tables(0).Rows(i).Item("EntryType")
                    clsEventLogEntry.DateTime = ds.Tables(0).Rows(i).Item("DateTime")
                    clsEventLogEntry.Source = ds.Tables(0).Rows(i).Item("Source")
                    clsEventLogEntry.Category = ds.Tables(0).Rows(i).Item("Category")
                    clsEventLogEntry.EventID = ds.Tables(0).Rows(i).Item("EventID")
                    clsEventLogEntry.UserName = ds.Tables(0).Rows(i).Item("UserName")
                    clsEventLogEntry.MachineName = ds.Tables(0).Rows(i).Item("MachineName")
                    clsEventLogEntry.Checked = ds.Tables(0).Rows(i).Item("Checked")
                    clsEventLogEntry.Message = ds.Tables(0).Rows(i).Item("Message")
                    clsEventLogEntry.Urgent = ds.Tables(0).Rows(i).Item("Urgent")

                    ' Only the filter case below uses this key, and it computes it again there.
                    strEventLogEntry = GenerateEventLogIndex(clsEventLogEntry, _clsProperties.UserNameForEventLogFilter)

                    Try

                        If _bLoadFilter = False Then
                            glColEventLog.Add(clsEventLogEntry)
                        Else
                            strEventLogEntry = GenerateEventLogIndex(clsEventLogEntry, _clsProperties.UserNameForEventLogFilter)
                            ' Collection.Add throws on a duplicate key and the error is ignored,
                            ' so the first row with a given key wins.
                            glColEventLogFilter.Add(clsEventLogEntry, strEventLogEntry)
                        End If
                    Catch
                        'do nothing
                    End Try

                Catch
                    'do nothing
                End Try
            Next


        Catch
            'do nothing
        End Try

        ds.Dispose()

    End Sub


    ''' <summary>
    ''' Copies an EventLogEntry into string fields. Category, UserName, MachineName and Message are
    ''' set only when they have a value, and the rest of the fields stay unset. Checked starts True,
    ''' the same default the filter lookup assumes.
    ''' </summary>
    Public Function AddEventLogEntry(ByVal _EventLogEntry As EventLogEntry) As gallelin.pcGuardITCommon.ClassEventLogEntry
        Dim clsEventLogEntry As New gallelin.pcGuardITCommon.ClassEventLogEntry

        If _EventLogEntry.Category <> Nothing Then clsEventLogEntry.Category = _EventLogEntry.Category

        clsEventLogEntry.DateTime = _EventLogEntry.TimeGenerated.ToString
        clsEventLogEntry.EntryType = _EventLogEntry.EntryType.ToString
        clsEventLogEntry.EventID = _EventLogEntry.EventID.ToString
        clsEventLogEntry.Source = _EventLogEntry.Source.ToString

        If _EventLogEntry.UserName <> Nothing Then clsEventLogEntry.UserName = _EventLogEntry.UserName.ToString
        If _EventLogEntry.MachineName <> Nothing Then clsEventLogEntry.MachineName = _EventLogEntry.MachineName.ToString
        If _EventLogEntry.Message <> Nothing Then clsEventLogEntry.Message = _EventLogEntry.Message.ToString

        clsEventLogEntry.Checked = True
        Return clsEventLogEntry

    End Function

    ''' <summary>
    ''' Joins EntryType, Source, Category and EventID with no separators, and adds UserName only
    ''' when the flag is on. For example, Warning, Disk, None and 51 give "WarningDiskNone51", and
    ''' with the flag on and user "svc" the key is "WarningDiskNone51svc".
    ''' </summary>
    Friend Function GenerateEventLogIndex(ByVal _EventLogEntry As gallelin.pcGuardITCommon.ClassEventLogEntry, ByVal _UseUserNameForEventLogFilter As Boolean) As String
        Dim strRetVal As String = ""
        strRetVal = _EventLogEntry.EntryType.ToString


        If _EventLogEntry.Source <> Nothing Then strRetVal += _EventLogEntry.Source.ToString
        If _EventLogEntry.Category <> Nothing Then strRetVal += _EventLogEntry.Category.ToString
        If _EventLogEntry.EventID <> Nothing Then strRetVal += _EventLogEntry.EventID.ToString

        'check for setting options
        If _UseUserNameForEventLogFilter Then
            If _EventLogEntry.UserName <> Nothing Then strRetVal += _EventLogEntry.UserName.ToString

        End If

        Return strRetVal

    End Function


    ''' <summary>
    ''' OpenOrCreate writes a single CR at the start of the file. Repeated calls overwrite that
    ''' byte, so the file does not grow. Any IO error is ignored.
    ''' </summary>
    Friend Sub CreateUrgentFlagFile()
        'Check/Create FlagFile for urgent mail notification
        Try
            Dim FlagFile As New FileStream(Application.StartupPath & "\Temp\pcGuardIT.UrgentFlag.tmp", FileMode.OpenOrCreate)
            FlagFile.WriteByte(13) '<CR>
            FlagFile.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Copies the entry into a ClassRemotingEvents, sets SendingMachine to the entry's MachineName
    ''' and EventLogType to the log name, and sends it to the enterprise server address and port
    ''' from the properties. Any exception gives False, and EventLogHandler ignores the result.
    ''' </summary>
    Private Function EventClient(ByVal clsEventLogEntry As gallelin.pcGuardITCommon.ClassEventLogEntry, ByVal strEventLog As String) As Boolean


        Dim objClsRemotingEventLogEntry As New gallelin.pcGuardITCommon.ClassRemotingEvents
        Dim bRetVal As Boolean = False

        objClsRemotingEventLogEntry.Category = clsEventLogEntry.Category
        objClsRemotingEventLogEntry.DateTime = clsEventLogEntry.DateTime
        objClsRemotingEventLogEntry.EntryType = clsEventLogEntry.EntryType
        objClsRemotingEventLogEntry.EventID = clsEventLogEntry.EventID
        objClsRemotingEventLogEntry.MachineName = clsEventLogEntry.MachineName
        objClsRemotingEventLogEntry.Message = clsEventLogEntry.Message
        objClsRemotingEventLogEntry.Source = clsEventLogEntry.Source
        objClsRemotingEventLogEntry.UserName = clsEventLogEntry.UserName

        ' Add the SendingMachine Name and the EventLogType


        objClsRemotingEventLogEntry.SendingMachine = objClsRemotingEventLogEntry.MachineName

        objClsRemotingEventLogEntry.EventLogType = strEventLog


        '     send the events to the enterprise server

        Try
            bRetVal = _RemotingClient.SendEventToRemotingServer(_clsProperties.EnterpriseServerIp, _clsProperties.EnterpriseServerPort, objClsRemotingEventLogEntry)
        Catch
        End Try
        Return bRetVal

    End Function

    ''' <summary>
    ''' Builds one line of colon-separated fields, Source, log name, EntryType, Category, EventID,
    ''' UserName, MachineName and then the message. For example: "Disk: System: Warning: None: 51:
    ''' svc: PC1: text ". Any exception while building or sending returns False.
    ''' </summary>
    Function SendSyslogMessage(ByVal clsEventLogEntry As gallelin.pcGuardITCommon.ClassEventLogEntry, ByVal strEventLog As String) As Boolean

        Dim bRetValue As Boolean = True
        Dim strMessage As String = ""
        Dim strSyslogMessage As String = ""

        Try


            If _bValLic Then
                strMessage = clsEventLogEntry.Message
            Else
                strMessage = "Message not displayed because of Demo Version restriction"
            End If

            strSyslogMessage = _
                clsEventLogEntry.Source.ToString + ": " + _
                strEventLog + ": " + _
                clsEventLogEntry.EntryType.ToString + ": " + _
                clsEventLogEntry.Category.ToString + ": " + _
                clsEventLogEntry.EventID.ToString + ": " + _
                clsEventLogEntry.UserName.ToString + ": " + _
                clsEventLogEntry.MachineName + ": " + _
                strMessage + " "

            ' Creates a new sender for each message, using the configured syslog address, facility
            ' local0 and the port converted with CInt.
            Dim sender As New gallelin.SysLogLibrary.Sender(_clsProperties.SyslogServerIp, gallelin.SysLogLibrary.Sender.Facility.local0, CInt(_clsProperties.SyslogServerPort))
            sender.SendMessageTextOnly = True
            sender.Send(_clsProperties.SyslogServerIp, strSyslogMessage)
            sender = Nothing


        Catch
            bRetValue = False
        End Try

        Return bRetValue

    End Function


End Class
