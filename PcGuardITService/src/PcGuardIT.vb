' Runs as a Windows service that loads its settings, keeps a handler for each event log on the
' machine, mails a report at a configured time and sends machine and network details to a remoting
' server. It also samples CPU and memory use into two-minute slots that are drawn as day graphs.
' OnStart only arms a one-shot timer, whose handler retries loading the settings each second until
' they load. It then starts the one-second service timer, restores the saved samples and starts
' the 30-second sampling timer. Marker files in the Temp folder under the startup path drive
' reloads and urgent sends, and two data files keep the sample arrays across restarts.
Imports System.Reflection.Assembly
Imports System.IO
Imports System.Runtime.remoting
Imports System.Runtime.remoting.Channels
Imports System.Runtime.remoting.Channels.TCP
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Net
Imports System.ServiceProcess
Imports System.Threading
Imports System.Drawing
Imports System.Windows.Forms

Public Class PcGuardIT
    Inherits System.ServiceProcess.ServiceBase

    Friend WithEvents TimerRemoting As System.Timers.Timer
    ''' <summary>
    ''' One-shot one-second timer. Each tick disables it and re-arms it in its Finally block, so
    ''' ticks never overlap and the next one starts a second after the previous one ends.
    ''' </summary>
    Friend WithEvents TimerService As System.Timers.Timer
    ''' <summary>
    ''' One-shot timer that retries loading the settings once a second until they load.
    ''' </summary>
    Friend WithEvents TimerInitializeComponents As System.Timers.Timer
    ''' <summary>
    ''' Repeating 30-second sampling timer, so a two-minute slot normally receives four samples.
    ''' </summary>
    Friend WithEvents TimerPerformanceCounter As System.Timers.Timer

    ''' <summary>
    ''' Set once the scheduled send has run within the matching minute, so the second-by-second
    ''' ticks in that minute do not send again. It is cleared as soon as the minute no longer
    ''' matches.
    ''' </summary>
    Private _bSentFlag As Boolean = False
    Private _clsCommon As New ClassPcGuardITServiceCommon
    Private _clsProperties As New gallelin.pcGuardITCommon.ClassPcGuardITProperties
    Private _clsWriteToEventLog As New gallelin.pcGuardITCommon.ClassWriteToEventLog
    Private _RemotingClient As New gallelin.pcGuardITCommon.ClassRemotingClient
    Private _remServer As New ClassClientRemotingServer
    ''' <summary>
    ''' Port of the remoting server that last started successfully. It starts empty, so the first
    ''' load always starts the server.
    ''' </summary>
    Private _strOldTcpPort As String = ""
    ''' <summary>
    ''' Handlers keyed by event log name. The collection is created on the first successful settings
    ''' load and kept across reloads.
    ''' </summary>
    Private collClassEventLogEventHandler As Collection = Nothing

    Public _bConfigLoaded As Boolean = False
    ''' <summary>
    ''' Guard against a tick starting while another is still running.
    ''' </summary>
    Private _bTimerEventInProgress As Boolean = False
    ''' <summary>
    ''' Limits the configuration-not-loaded warning to one entry per run of failures. A successful
    ''' load clears it.
    ''' </summary>
    Private _bConfigNotLoadedMessageWritten As Boolean = False
    ''' <summary>
    ''' Set by a failed reload, so that later ticks keep reloading even though the marker file is
    ''' gone.
    ''' </summary>
    Private _bReloadPending As Boolean = False

    Friend _strAppNameforEventLog As String = "pcGuardIT Client Service"

    Private clsLicense As New ClassLicense

    Private clsLicenseInformation As New gallelin.LicInfo.ClassLicenseInfo
    Private clsLicenseHandler As New gallelin.pcGuardITCommon.ClassLicenseHandler

    Private perfCounterCpu As PerformanceCounter
    Private perfCounterRam As PerformanceCounter

    ''' <summary>
    ''' Per-slot sums and sample counts for CPU and memory; average = sum \ count. The slot index
    ''' TotalMinutes \ 2 stays at most 720, and SetCpuValue also zeroes index + 1, so the upper
    ''' bound of 721 keeps both indexes in range. Slot 721 only ever receives that zero.
    ''' </summary>
    Dim _arrCpuValue(721) As Integer
    Dim _arrRamValue(721) As Integer
    Dim _arrCpuCount(721) As Integer
    Dim _arrRamCount(721) As Integer
    ''' <summary>
    ''' The time of the last sample, from which the next one clears the slots passed between them.
    ''' </summary>
    Dim _dtLastSample As DateTime = DateTime.Now

#Region "Constructor / Destructor / Main"
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    <MTAThread()> _
    Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        'More than one service may be run here... if you
        'want. Just put a comma, and add.
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New PcGuardIT}

        'Note that the NT Service API does
        'this all for you, on a service by service basis!

        'Start all of this project's services
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)

    End Sub
#End Region


#Region "Component Designer generated code"
    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TimerService = New System.Timers.Timer()
        Me.TimerRemoting = New System.Timers.Timer()
        Me.TimerInitializeComponents = New System.Timers.Timer()
        Me.TimerPerformanceCounter = New System.Timers.Timer()
        CType(Me.TimerService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimerRemoting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimerInitializeComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimerPerformanceCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TimerService
        '
        Me.TimerService.AutoReset = False
        Me.TimerService.Enabled = True
        Me.TimerService.Interval = 1000.0R
        '
        'TimerRemoting
        '
        Me.TimerRemoting.Interval = 900000.0R
        '
        'TimerInitializeComponents
        '
        Me.TimerInitializeComponents.AutoReset = False
        Me.TimerInitializeComponents.Interval = 1000.0R
        '
        'TimerPerformanceCounter
        '
        Me.TimerPerformanceCounter.Interval = 30000.0R
        '
        'PcGuardIT
        '
        Me.CanShutdown = True
        Me.ServiceName = "pcGuardIT"
        CType(Me.TimerService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimerRemoting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimerInitializeComponents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimerPerformanceCounter, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region


#Region "Service Procedures"
    'Service overrides
    Protected Overrides Sub OnStart(ByVal args() As String)
        ' Add code here to start your service. Each string passed in the String array is the 
        '  value of an optional parameter. For example, you can enter "/x", "-Y", or "qz" as a parameter value
        ' in the property sheet for your service. 
        ' You'll see this value passed as an element of args().

        _clsCommon._strAppNameforEventLog = _strAppNameforEventLog
        ' Cleared so that every start loads the settings afresh, even if the instance ran before.
        _bConfigLoaded = False
        ' Loading is left to the timer, so OnStart returns at once and the work runs on a timer
        ' thread a second later.
        TimerInitializeComponents.Enabled = True

    End Sub

    Protected Overrides Sub OnStop()
        ' Add code here to perform your shutdown. It will be used to save you trace objects! 
        ShutDownService()
    End Sub

    Protected Overrides Sub OnShutdown()
        ShutDownService()
    End Sub

    ''' <summary>
    ''' Shared by OnStop and OnShutdown; OnShutdown is only called because CanShutdown is True.
    ''' </summary>
    Private Sub ShutDownService()
        TimerService.Enabled = False
        ' collClassEventLogEventHandler is created once the settings have loaded, so it is
        ' skipped while the configuration is still missing, but saved after a failed reload.
        If collClassEventLogEventHandler IsNot Nothing Then
            Dim objClassEventLogEventHandler As ClassEventLogEventHandler
            For Each objClassEventLogEventHandler In collClassEventLogEventHandler
                ' Each handler is looked up again by its LogFileName, which must match the key
                ' used when it was added. A failed save is logged, and the loop goes on to the
                ' remaining logs.
                If collClassEventLogEventHandler(objClassEventLogEventHandler.LogFileName).SaveEventLogEntries = False Then
                    _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.GeneralError, _strAppNameforEventLog, "Error during save of collected Events for " & objClassEventLogEventHandler.LogFileName & " EventLog", EventLogEntryType.Error)
                End If
            Next
        End If
        _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.ServiceStopped, _strAppNameforEventLog, "", EventLogEntryType.Information)
    End Sub


    ''' <summary>
    ''' Stays in a retry loop until LoadConfigFile succeeds, then runs the start-up steps below
    ''' once.
    ''' </summary>
    Private Sub TimerInitializeComponents_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerInitializeComponents.Elapsed
        If Not _bConfigLoaded Then
            _bConfigLoaded = LoadConfigFile(False)
        End If

        If _bConfigLoaded Then
            TimerService.Enabled = True
            TimerService.Start()
            _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.ServiceStarted, _strAppNameforEventLog, Application.ProductVersion, EventLogEntryType.Information)

            ' The saved history is restored before the performance counters and the sampling timer
            ' start. Otherwise the first SaveCpuCounter would overwrite the file before it was
            ' read.
            LoadCpuCounter()
            LoadRamCounter()

            InitializePerformanceCounters()
            TimerPerformanceCounter.Enabled = True
            TimerPerformanceCounter.Start()
        Else
            ' AutoReset is False, so the timer must be re-enabled for another attempt one second
            ' later.
            TimerInitializeComponents.Enabled = True
            TimerInitializeComponents.Start()
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the properties fail to load. A component failure is logged but still
    ''' counts as loaded. bReloadConfig only chooses which event log message is written.
    ''' </summary>
    Public Function LoadConfigFile(ByVal bReloadConfig As Boolean) As Boolean
        LoadConfigFile = False
        If Not _clsProperties.LoadProperties Then
            If Not _bConfigNotLoadedMessageWritten Then
                _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.ConfigurationNotLoaded, _strAppNameforEventLog, "", EventLogEntryType.Warning)
                _bConfigNotLoadedMessageWritten = True
            End If
            LoadConfigFile = False
            Exit Function
        Else
            _bConfigNotLoadedMessageWritten = False
        End If

        ' A component that fails (the remoting server on a port in use) is reported, and the
        ' service goes on with the rest; the next reload tries it again.
        If Not InitializeServiceComponents() Then
            _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.GeneralError, _strAppNameforEventLog, "Error initializing components", EventLogEntryType.Error)
        End If

        If Not bReloadConfig Then
            _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.ConfigurationLoaded, _strAppNameforEventLog, "", EventLogEntryType.Information)
        Else
            _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.ConfigurationReloaded, _strAppNameforEventLog, "", EventLogEntryType.Information)
        End If
        LoadConfigFile = True
        ' Runs after InitializeServiceComponents, so the event log handlers receive the license
        ' state from before this call.
        LoadLicense()

    End Function

    Private Sub LoadLicense()
        clsLicenseInformation = clsLicenseHandler.LoadLicense(Application.StartupPath)
        clsLicense._clsModuleLicInformation = clsLicenseInformation
        ' The result feeds bVaL on the handlers and is rechecked on every service tick while it is
        ' False.
        Me._clsCommon.bIsLicenseValid = clsLicense.ValidateLicense
    End Sub

    ''' <summary>
    ''' Returns False if the event log handlers or the remoting server fail. The result of the
    ''' client and network send in between is ignored.
    ''' </summary>
    Public Function InitializeServiceComponents() As Boolean
        InitializeServiceComponents = True

        If Not InitializeEventLogObjects() Then
            InitializeServiceComponents = False
        End If

        SendClientAndNetworkInfoToRemotingServer()

        If Not InitializeRemotingServer() Then
            InitializeServiceComponents = False
        End If
    End Function

    Private Sub TimerService_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerService.Elapsed
        ' Defensive check; the timer is disabled for the whole tick anyway.
        If _bTimerEventInProgress Then Exit Sub
        _bTimerEventInProgress = True
        TimerService.Enabled = False
        ' A tick that throws still re-arms the timer and clears the flag in the Finally below.
        Try

        Dim bUrgentFlag As Boolean = False

        ' The marker file triggers a reload with bReloadConfig True, so the event log records
        ' a reload rather than a first load. A failed reload sets _bConfigLoaded to False,
        ' which pauses sending, and the next ticks reload until the settings load again.
        If CheckForConfigChangedLogfile() Or _bReloadPending Then
            _bConfigLoaded = LoadConfigFile(True)
            _bReloadPending = Not _bConfigLoaded
        End If

        ' The license is retried on every tick until it validates.
        If Not Me._clsCommon.bIsLicenseValid Then
            LoadLicense()
        End If

        If _bConfigLoaded Then

            bUrgentFlag = CheckForUrgentFlagFile()

            ' Compares hours and minutes as text. With LogTimeToSend at 18:00, every tick between
            ' 18:00:00 and 18:00:59 matches, and the first one to pass the checks below sends.
            ' CDate runs even for an urgent send, so an unparsable time throws on every tick.
            If CDate(_clsProperties.LogTimeToSend).ToShortTimeString = Now.ToShortTimeString Or bUrgentFlag Then
                ' An urgent send ignores _bSentFlag, so it can follow a scheduled send in the same
                ' minute.
                If _bSentFlag = False Or bUrgentFlag Then
                    If _clsProperties.CheckForSendLogToday() Or bUrgentFlag Then
                        _bSentFlag = True
                        ' One ClassWMI, with all four flags True, is given to both the mail and
                        ' the remoting send. Because one is given, the remoting send does not
                        ' build its own.
                        Dim objWMI As New gallelin.pcGuardITCommon.ClassWMI(True, True, True, True)

                        If _clsProperties.CommSendEmail Then
                            ' The graph files are rewritten right before the mail is generated.
                            DrawCpuGraph()
                            DrawRamGraph()
                            If Not GenerateMail(objWMI, bUrgentFlag) Then
                                _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.SendMailFailed, _strAppNameforEventLog, "", EventLogEntryType.Error)
                            End If
                        End If

                        ' Runs whatever the mail result was; CommRemoting decides inside whether
                        ' anything is sent.
                        SendClientAndNetworkInfoToRemotingServer(objWMI)
                        objWMI = Nothing
                    End If
                End If
            Else
                ' Leaving the send minute re-arms the scheduled send for the next matching minute.
                _bSentFlag = False
            End If
        End If

        Finally
        ' Re-arming here keeps the loop alive even when a tick throws.
        TimerService.Enabled = True
        TimerService.Start()
        _bTimerEventInProgress = False
        End Try
    End Sub

    ''' <summary>
    ''' Passes the handler collection and the settings to the common class, which sends the mail.
    ''' Returns False on a failed send or on any exception.
    ''' </summary>
    Private Function GenerateMail(ByRef objWMI As gallelin.pcGuardITCommon.ClassWMI, Optional ByVal bUrgentFlag As Boolean = False) As Boolean
        GenerateMail = True
        Try
            _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.SendingMail, _strAppNameforEventLog, "", EventLogEntryType.Information)

            _clsCommon.collClassEventLogEventHandler = collClassEventLogEventHandler
            _clsCommon.clsProperties = _clsProperties
            If _clsCommon.SendMailToRecipient(objWMI, bUrgentFlag) Then
                Dim oe As ClassEventLogEventHandler
                With collClassEventLogEventHandler
                    For Each oe In collClassEventLogEventHandler
                        ' Each handler is reset only after a successful send. After a failure the
                        ' handlers are left as they are.
                        collClassEventLogEventHandler.Item(oe.LogFileName).ResetEventLogCollection()
                    Next
                End With
            Else
                GenerateMail = False
            End If
        Catch ex As Exception
            GenerateMail = False
        End Try
    End Function

    ''' <summary>
    ''' Fills a ClassMachineInfo from the WMI data and sends it. Returns the send result, or False
    ''' if building or sending throws.
    ''' </summary>
    Private Function GenerateClientEntry(ByRef objWMI As gallelin.pcGuardITCommon.ClassWMI) As Boolean

        GenerateClientEntry = False

        Dim objMachineInfo As New gallelin.pcGuardITCommon.ClassMachineInfo

        With objMachineInfo
            .AmountOfRam = objWMI.TotalPhysicalMemory
            ' The entry time and the last-connect time are the same moment, written as the short
            ' date plus the long time.
            .EntryDateTime = Now.ToShortDateString & " " & Now.ToLongTimeString
            ' The address is resolved from the WMI computer name, not read from an adapter.
            .IpAddress = gallelin.pcGuardITCommon.ClassNetwork.funcGetIpAddressByName(objWMI.ComputerName)
            .LastConnectDateTime = Now.ToShortDateString & " " & Now.ToLongTimeString
            .NetworkName = objWMI.ComputerName
            .OsType = objWMI.OsName
            .OsVersion = objWMI.OsVersion
            .PaperKey = "123-456-789-0"
            .SystemType = objWMI.SystemType
            .Version = Application.ProductVersion
        End With
        Try
            GenerateClientEntry = gallelin.pcGuardITCommon.ClassRemotingClient.SendMachineInfoToRemotingServer(_clsProperties.EnterpriseServerIp, _clsProperties.EnterpriseServerPort, objMachineInfo)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Sends one entry per network info item that GetNetworkInfo returns.
    ''' </summary>
    Private Function GenerateNetworkEntry() As Boolean
        Dim col As Collection
        Dim clntNetEntry As gallelin.pcGuardITCommon.ClassNetworkInfo
        GenerateNetworkEntry = False

        col = gallelin.pcGuardITCommon.ClassNetwork.GetNetworkInfo()
        For Each clntNetEntry In col
            Try
                ' The result is overwritten on each pass, so only the last entry counts. With
                ' three entries where the first fails and the last succeeds, the result is True.
                GenerateNetworkEntry = gallelin.pcGuardITCommon.ClassRemotingClient.SendNetworkInfoToRemotingServer(_clsProperties.EnterpriseServerIp, _clsProperties.EnterpriseServerPort, clntNetEntry)
            Catch ex As Exception
                GenerateNetworkEntry = False
            End Try
        Next
        col = Nothing

    End Function

    ''' <summary>
    ''' Consumes the urgent marker file.
    ''' </summary>
    Private Function CheckForUrgentFlagFile() As Boolean
        CheckForUrgentFlagFile = False
        Try
            If System.IO.File.Exists(Application.StartupPath & "\Temp\pcGuardIT.UrgentFlag.tmp") Then
                ' The result is set before the delete. If the delete throws, the tick still
                ' reports urgent, and the leftover file triggers another urgent send on a later
                ' tick.
                CheckForUrgentFlagFile = True
                IO.File.Delete(Application.StartupPath & "\Temp\pcGuardIT.UrgentFlag.tmp")
                _clsWriteToEventLog.WriteMessageToEventLog(gallelin.pcGuardITCommon.ClassWriteToEventLog.enuEventLogMessages.UrgentFlagDetected, _strAppNameforEventLog, "", EventLogEntryType.Information)
            End If
        Catch ex As Exception
            ' No logging, we will try to delete the file in the next loop
        End Try

    End Function

    ''' <summary>
    ''' Reuses an existing handler per log or creates a new one, so a reload refreshes filters and
    ''' settings without dropping what the handlers have collected.
    ''' </summary>
    Private Function InitializeEventLogObjects() As Boolean
        Dim l As System.Diagnostics.EventLog
        Dim logs() As EventLog = System.Diagnostics.EventLog.GetEventLogs()
        Dim objClassEventLogEventHandler As ClassEventLogEventHandler

        InitializeEventLogObjects = True
        If collClassEventLogEventHandler Is Nothing Then
            collClassEventLogEventHandler = New Collection
        End If

        For Each l In logs
            objClassEventLogEventHandler = New ClassEventLogEventHandler

            Try
                Dim objEvHdl As ClassEventLogEventHandler
                ' Collection.Item throws when the key is missing, and the Catch branch below is
                ' how a new log gets its handler.
                objEvHdl = collClassEventLogEventHandler.Item(l.Log.ToString)
                collClassEventLogEventHandler.Item(l.Log.ToString).ReloadEventLogFilter()
                collClassEventLogEventHandler.Item(l.Log.ToString).pcGuardITProperties = _clsProperties
                ' Existing handlers get the current settings and license state again on each
                ' reload.
                collClassEventLogEventHandler.Item(l.Log.ToString).bVaL = _clsCommon.bIsLicenseValid
                objEvHdl = Nothing

            Catch ex As Exception

                ' The filter is keyed with the settings' user-name option, so they come first.
                objClassEventLogEventHandler.pcGuardITProperties = _clsProperties
                objClassEventLogEventHandler.CreateEventLogHandler(l.Log.ToString)
                Try
                    ' Add throws on a duplicate key. That is recorded in the event log, and the
                    ' loop moves on to the next log.
                    collClassEventLogEventHandler.Add(objClassEventLogEventHandler, l.Log.ToString)
                    collClassEventLogEventHandler.Item(objClassEventLogEventHandler.LogFileName).pcGuardITProperties = _clsProperties
                    collClassEventLogEventHandler.Item(l.Log.ToString).bVaL = _clsCommon.bIsLicenseValid
                Catch ex2 As Exception
                    EventLog.WriteEntry(_strAppNameforEventLog, "InitializeEventLogObjects: Could not add Eventlog " & l.Log.ToString & " to collection of traced Eventlogs", EventLogEntryType.Error, 7999)
                End Try
            End Try
        Next
    End Function

    ''' <summary>
    ''' Sends nothing unless CommRemoting is set. With no WMI object given, it builds one with only
    ''' the first two flags True.
    ''' </summary>
    Public Sub SendClientAndNetworkInfoToRemotingServer(Optional ByVal _objWMI As gallelin.pcGuardITCommon.ClassWMI = Nothing)
        If _clsProperties.CommRemoting Then
            If _objWMI Is Nothing Then
                _objWMI = New gallelin.pcGuardITCommon.ClassWMI(True, True, False, False)
            End If

            GenerateClientEntry(_objWMI)
            _objWMI = Nothing

            GenerateNetworkEntry()
        End If

    End Sub

    ''' <summary>
    ''' Consumes the configuration-changed marker the same way as the urgent one. A failed delete
    ''' reports a change again on a later tick.
    ''' </summary>
    Private Function CheckForConfigChangedLogfile() As Boolean
        CheckForConfigChangedLogfile = False
        Try
            If File.Exists(Application.StartupPath & "\Temp\pcGuardIT.ConfigurationChanged.tmp") Then
                CheckForConfigChangedLogfile = True
                File.Delete(Application.StartupPath & "\Temp\pcGuardIT.ConfigurationChanged.tmp")
            End If
        Catch ex As Exception
            ' No logging, we will try to delete the file in the next loop
        End Try
    End Function

    ''' <summary>
    ''' Restarts the server only when the configured port differs from the last port that started.
    ''' With 8085 configured, the first load starts it, a reload with 8085 does nothing, and a
    ''' change to 8086 stops it and starts it on 8086.
    ''' </summary>
    Private Function InitializeRemotingServer() As Boolean
        InitializeRemotingServer = True
        If _strOldTcpPort <> _clsProperties.ClientServerPort Then
            Try
                ' The current channel is stopped before the new instance replaces it, so the old
                ' port is released first.
                ClassClientRemotingServer.StopServer(_remServer.ServerChannel, _remServer.objRemotingClass)
                _remServer = Nothing
                _remServer = New ClassClientRemotingServer
                ClassClientRemotingServer.StartServer(_remServer.ServerChannel, _remServer.objRemotingClass, _clsProperties.ClientServerPort)
                ' The port is recorded only after a successful start, so after a failure the next
                ' reload tries again.
                _strOldTcpPort = _clsProperties.ClientServerPort
                InitializeRemotingServer = True
            Catch e As Exception
                EventLog.WriteEntry(_strAppNameforEventLog, "InitializeRemotingServer: Could not initialize Remoting Server on Port: " & _clsProperties.ClientServerPort, EventLogEntryType.Error, 7999)
                InitializeRemotingServer = False
            End Try
        End If
    End Function

#End Region

#Region "Graph and Performance Counter"
    ''' <summary>
    ''' Counters are created here, after the history is restored, and are read only by the sampling
    ''' tick. The memory counter has no instance name.
    ''' </summary>
    Private Sub InitializePerformanceCounters()
        Me.perfCounterCpu = New PerformanceCounter
        With Me.perfCounterCpu
            .CategoryName = "Processor"
            .CounterName = "% Processor Time"
            .InstanceName = "_Total"
        End With

        Me.perfCounterRam = New PerformanceCounter
        With Me.perfCounterRam
            .CategoryName = "Memory"
            .CounterName = "% Committed Bytes In Use"
        End With

    End Sub

    Private Sub SetCpuValue()
        Dim intArrYPos As Int32

        ' At 13:05:00, TotalMinutes is 785 and the slot is 392.
        intArrYPos = DateTime.Now.TimeOfDay.TotalMinutes \ 2

        ' Zeroing the next slot wipes the previous day's sum and count there before this day
        ' reaches it. Slots that no sample reached, slot 0 after midnight among them, are
        ' cleared by ClearSlotsSince, so each slot holds only one day's samples.
        Me._arrCpuValue(intArrYPos + 1) = 0
        Me._arrCpuCount(intArrYPos + 1) = 0
        ' Adds the rounded percentage to the slot sum, and the count gives the divisor for the
        ' average.
        Me._arrCpuValue(intArrYPos) += Math.Round(perfCounterCpu.NextValue())
        Me._arrCpuCount(intArrYPos) += 1
    End Sub

    Private Sub SetRamValue()
        Dim intArrYPos As Int32

        intArrYPos = DateTime.Now.TimeOfDay.TotalMinutes \ 2

        Me._arrRamValue(intArrYPos + 1) = 0
        Me._arrRamCount(intArrYPos + 1) = 0
        Me._arrRamValue(intArrYPos) += Math.Round(perfCounterRam.NextValue())
        Me._arrRamCount(intArrYPos) += 1
    End Sub

    ''' <summary>
    ''' Clears the slots after the one of dtLast up to the current one, all of them after a day or
    ''' more: no sample was taken there since, so they hold an older day's samples. This covers
    ''' slot 0 after midnight and the slots passed while the service was stopped.
    ''' </summary>
    Private Sub ClearSlotsSince(ByVal dtLast As DateTime, ByVal arrValue() As Integer, ByVal arrCount() As Integer)
        ' The slots form a ring of 721 entries (0 to 720), so the step count wraps at midnight.
        Dim intT As Int32 = dtLast.TimeOfDay.TotalMinutes \ 2
        ' With the last sample in slot 719 and the current slot at 2, (2 - 719 + 721) Mod 721 = 4,
        ' and the loop clears slots 720, 0, 1 and 2. The same slot gives 0 steps.
        Dim intSteps As Int32 = (DateTime.Now.TimeOfDay.TotalMinutes \ 2 - intT + 721) Mod 721
        ' After a day or more, every slot from 0 to 720 is cleared once around the ring.
        If DateTime.Now.Subtract(dtLast).TotalDays >= 1 Then intSteps = 721
        Do While intSteps > 0
            intT = (intT + 1) Mod 721
            arrValue(intT) = 0
            arrCount(intT) = 0
            intSteps -= 1
        Loop
    End Sub


    ''' <summary>
    ''' Draws a 722 by 102 bitmap with one column per slot and saves it as a GIF in the Temp folder.
    ''' </summary>
    Private Sub DrawCpuGraph()
        Dim width As Int32 = 722
        Dim height As Int32 = 102
        Dim intT, iY As Int32
        Dim FontTicker As Font
        Dim bmp As New Bitmap(width, height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        FontTicker = New Font("Verdana", 8)

        Dim BrushBlue As New SolidBrush(Color.Blue)
        Dim BrushPink As New SolidBrush(Color.Pink)
        Dim BrushWhite As New SolidBrush(Color.White)
        Dim BrushGray As New SolidBrush(Color.Gray)
        Dim _penLineBlue As New Pen(BrushBlue, 1)
        Dim _penLinePink As New Pen(BrushPink, 1)
        Dim _penLineGray As New Pen(BrushGray, 1)

        intT = 0
        iY = 0
        _penLineGray.DashStyle = Drawing2D.DashStyle.Solid
        g.FillRectangle(BrushGray, 0, 0, width, height)
        ' Filling gray and then white one pixel inside leaves a one-pixel gray border.
        g.FillRectangle(BrushWhite, 1, 1, width - 2, height - 2)

        intT = DateTime.Now.TimeOfDay.TotalMinutes \ 2
        ' The pink line marks the current slot, so columns to its right hold the previous day's
        ' samples.
        g.DrawLine(_penLinePink, intT, 0, intT, height)

        _penLineBlue.DashStyle = Drawing2D.DashStyle.Solid
        For intT = 0 To 720
            If _arrCpuCount(intT) > 0 Then
                ' A slot with sum 150 over 3 samples averages 50, so the bar runs from y 100 up to
                ' y 50. Slots with no samples stay blank.
                iY = _arrCpuValue(intT) \ _arrCpuCount(intT)
                g.DrawLine(_penLineBlue, intT, height - 2, intT, (height - 2) - iY)
            End If
        Next

        _penLineGray.DashStyle = Drawing2D.DashStyle.Dot
        ' Every 30 slots is one hour, so the dotted lines at x 30 to 690 are labelled with the
        ' hours 01 to 23.
        For intT = 30 To 710 Step 30
            g.DrawLine(_penLineGray, intT, 1, intT, height - 2)
            g.DrawString(Strings.Right("0" & intT \ 30, 2), FontTicker, BrushGray, intT + 1, 2)
        Next

        _penLineGray.DashStyle = Drawing2D.DashStyle.Dash
        ' Dashed lines at y 26, 51 and 76 lie near the 75, 50 and 25 percent levels above the
        ' baseline at y 100.
        For intT = 26 To 76 Step 25
            g.DrawLine(_penLineGray, 1, intT, width - 2, intT)
        Next

        g.DrawString("CPU", FontTicker, BrushGray, 2, 2)

        bmp.Save((Application.StartupPath & "\Temp\CpuRaster.gif").Replace("\", "/"), System.Drawing.Imaging.ImageFormat.Gif)
        bmp.Dispose()
        g.Dispose() : FontTicker.Dispose()
        BrushBlue.Dispose() : BrushPink.Dispose() : BrushWhite.Dispose() : BrushGray.Dispose()
        _penLineBlue.Dispose() : _penLinePink.Dispose() : _penLineGray.Dispose()
    End Sub

    ''' <summary>
    ''' Same layout as DrawCpuGraph, drawn from the memory arrays and saved under a separate file
    ''' name.
    ''' </summary>
    Private Sub DrawRamGraph()
        Dim width As Int32 = 722
        Dim height As Int32 = 102
        Dim intT, iY As Int32
        Dim FontTicker As Font
        Dim bmp As New Bitmap(width, height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        FontTicker = New Font("Verdana", 8)

        Dim BrushBlue As New SolidBrush(Color.Blue)
        Dim BrushPink As New SolidBrush(Color.Pink)
        Dim BrushWhite As New SolidBrush(Color.White)
        Dim BrushGray As New SolidBrush(Color.Gray)
        Dim _penLineBlue As New Pen(BrushBlue, 1)
        Dim _penLinePink As New Pen(BrushPink, 1)
        Dim _penLineGray As New Pen(BrushGray, 1)

        intT = 0
        iY = 0
        _penLineGray.DashStyle = Drawing2D.DashStyle.Solid
        g.FillRectangle(BrushGray, 0, 0, width, height)
        g.FillRectangle(BrushWhite, 1, 1, width - 2, height - 2)

        intT = DateTime.Now.TimeOfDay.TotalMinutes \ 2
        g.DrawLine(_penLinePink, intT, 0, intT, height)

        _penLineBlue.DashStyle = Drawing2D.DashStyle.Solid
        For intT = 0 To 720
            If _arrRamCount(intT) > 0 Then
                iY = _arrRamValue(intT) \ _arrRamCount(intT)
                g.DrawLine(_penLineBlue, intT, height - 2, intT, (height - 2) - iY)
            End If
        Next

        _penLineGray.DashStyle = Drawing2D.DashStyle.Dot
        For intT = 30 To 710 Step 30
            g.DrawLine(_penLineGray, intT, 1, intT, height - 2)
            g.DrawString(Strings.Right("0" & intT \ 30, 2), FontTicker, BrushGray, intT + 1, 2)
        Next

        _penLineGray.DashStyle = Drawing2D.DashStyle.Dash
        For intT = 26 To 76 Step 25
            g.DrawLine(_penLineGray, 1, intT, width - 2, intT)
        Next

        g.DrawString("MEM", FontTicker, BrushGray, 1, 2)

        bmp.Save((Application.StartupPath & "\Temp\MemRaster.gif").Replace("\", "/"), System.Drawing.Imaging.ImageFormat.Gif)
        bmp.Dispose()
        g.Dispose() : FontTicker.Dispose()
        BrushBlue.Dispose() : BrushPink.Dispose() : BrushWhite.Dispose() : BrushGray.Dispose()
        _penLineBlue.Dispose() : _penLinePink.Dispose() : _penLineGray.Dispose()

    End Sub

    ''' <summary>
    ''' Restores the CPU sums and counts saved by SaveCpuCounter, then clears the slots passed since
    ''' the file was last written.
    ''' </summary>
    Private Sub LoadCpuCounter()
        Try


            Dim ls As String = ""
            Dim _intT As Int32 = 0

            If File.Exists(Application.StartupPath & "\Temp\pcGuardIT.PerfData.Cpu.dat") Then

                Using sr As New StreamReader(Application.StartupPath & "\Temp\pcGuardIT.PerfData.Cpu.dat", False)

                ls = sr.ReadLine
                ' The first line holds the sums and the second the counts, each with 721 values.
                Dim arrLs() As String = Strings.Split(ls, ",")

                _intT = 0
                ' The file holds two comma-separated lines, sums and then counts, for slots 0
                ' to 720. The trailing empty field left by the writer is never read. On a
                ' short line or a non-numeric field the exception is swallowed, the file is
                ' closed, and the slots loaded so far keep their new values.
                Do While _intT <= 720
                    Me._arrCpuValue(_intT) = CInt(arrLs(_intT))
                    _intT += 1
                Loop

                ls = sr.ReadLine
                Dim arrL() As String = Strings.Split(ls, ",")

                _intT = 0
                Do While _intT <= 720
                    Me._arrCpuCount(_intT) = CInt(arrL(_intT))
                    _intT += 1
                Loop

                sr.Close()
                End Using
                ' The file's last write time stands for the last sample, so slots passed while the
                ' service was stopped lose their older data.
                ClearSlotsSince(File.GetLastWriteTime(Application.StartupPath & "\Temp\pcGuardIT.PerfData.Cpu.dat"), _arrCpuValue, _arrCpuCount)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the CPU data file with the sums line and the counts line. Any exception is
    ''' swallowed, and the next tick writes the file again.
    ''' </summary>
    Private Sub SaveCpuCounter()
        Try
            Dim sw As StreamWriter
            Dim sBuf As String
            Dim _intT As Int32

            sw = New StreamWriter(Application.StartupPath & "\Temp\pcGuardIT.PerfData.Cpu.dat", False)
            sBuf = ""
            _intT = 0
            ' Each value is followed by a comma, so an empty array is written as "0,0,...,0," with
            ' a trailing empty field.
            Do While _intT <= 720
                sBuf &= Me._arrCpuValue(_intT).ToString & ","
                _intT += 1
            Loop
            sw.WriteLine(sBuf)

            sBuf = ""
            _intT = 0
            Do While _intT <= 720
                sBuf &= Me._arrCpuCount(_intT).ToString & ","
                _intT += 1
            Loop
            sw.WriteLine(sBuf)

            sw.Close()
            sw = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Memory counterpart of LoadCpuCounter, with the same two-line file format and the same
    ''' clearing by last write time.
    ''' </summary>
    Private Sub LoadRamCounter()
        Try
            Dim ls As String = ""
            Dim _intT As Int32 = 0

            If File.Exists(Application.StartupPath & "\Temp\pcGuardIT.PerfData.Mem.dat") Then

                Using sr As New StreamReader(Application.StartupPath & "\Temp\pcGuardIT.PerfData.Mem.dat", False)

                ls = sr.ReadLine
                Dim arrLs() As String = Strings.Split(ls, ",")

                _intT = 0
                Do While _intT <= 720
                    Me._arrRamValue(_intT) = CInt(arrLs(_intT))
                    _intT += 1
                Loop

                ls = sr.ReadLine
                Dim arrL() As String = Strings.Split(ls, ",")

                _intT = 0
                Do While _intT <= 720
                    Me._arrRamCount(_intT) = CInt(arrL(_intT))
                    _intT += 1
                Loop

                sr.Close()
                End Using
                ClearSlotsSince(File.GetLastWriteTime(Application.StartupPath & "\Temp\pcGuardIT.PerfData.Mem.dat"), _arrRamValue, _arrRamCount)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Memory counterpart of SaveCpuCounter.
    ''' </summary>
    Private Sub SaveRamCounter()
        Try


            Dim sw As StreamWriter
            Dim sBuf As String
            Dim _intT As Int32

            sw = New StreamWriter(Application.StartupPath & "\Temp\pcGuardIT.PerfData.Mem.dat", False)
            sBuf = ""
            _intT = 0
            Do While _intT <= 720
                sBuf &= Me._arrRamValue(_intT).ToString & ","
                _intT += 1
            Loop
            sw.WriteLine(sBuf)

            sBuf = ""
            _intT = 0
            Do While _intT <= 720
                sBuf &= Me._arrRamCount(_intT).ToString & ","
                _intT += 1
            Loop
            sw.WriteLine(sBuf)

            sw.Close()
            sw = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the slots passed since the previous tick before recording the time, then adds the new
    ''' samples and saves both files. A restart therefore loses at most about 30 seconds of samples.
    ''' </summary>
    Private Sub TimerPerformanceCounter_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerPerformanceCounter.Elapsed
        ClearSlotsSince(_dtLastSample, _arrCpuValue, _arrCpuCount)
        ClearSlotsSince(_dtLastSample, _arrRamValue, _arrRamCount)
        _dtLastSample = DateTime.Now
        SetCpuValue()
        SetRamValue()
        SaveCpuCounter()
        SaveRamCounter()
    End Sub

#End Region

End Class
