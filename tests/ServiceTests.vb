Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports gallelin.pcGuardITCommon
Imports Xunit

''' <summary>The jobs of the pcGuardIT service, each through the running service.</summary>
Public Class ServiceTests

    ''' <summary>Writes the filter file of one log as the Event Log Viewer saves it.</summary>
    Private Shared Sub WriteFilter(ByVal run As ServiceRun, ByVal strLog As String, ByVal ParamArray rows()() As Object)
        ' The table comes from the shipped schema. Each row array holds EventID, Checked, Urgent
        ' and UserName; the other columns get fixed values, and the source is always FilterSource.
        ' The file is named after the log, one filter file per log.
        Dim ds As New DataSet
        ds.ReadXmlSchema(run.AppFile("pcGuardIT.EventLogConfiguration.xsd"))
        For Each row() As Object In rows
            ' EventID, Checked, Urgent, UserName
            Dim dr As DataRow = ds.Tables(0).NewRow
            dr("EntryType") = "Information"
            dr("DateTime") = ""
            dr("Source") = "FilterSource"
            dr("Category") = "(0)"
            ' The schema's EventID column is set from text.
            dr("EventID") = CStr(row(0))
            dr("Checked") = row(1)
            dr("Urgent") = row(2)
            ' row(3) may be DBNull.Value, which CollectWithFilter uses for a row with no user name
            ' at all.
            dr("UserName") = row(3)
            dr("MachineName") = ""
            dr("Message") = ""
            ds.Tables(0).Rows.Add(dr)
        Next
        ds.WriteXml(run.AppFile("pcGuardIT.EventLogConfiguration." & strLog & ".xml"))
    End Sub

    Private Shared Function Collected(ByVal run As ServiceRun, ByVal strLog As String) As String
        ' Events the service has gathered for a log and kept in Temp; AppFile turns the backslash
        ' into a slash.
        Return File.ReadAllText(run.AppFile("Temp\pcGuardIT.EventLogTemporary." & strLog & ".xml"))
    End Function

    <Fact>
    Public Sub StartsWaitsForItsSettingsAndStops()
        Using run As New ServiceRun
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration could not be loaded"))
            ' The pause gives the service time to repeat the warning if it would, so Assert.Single
            ' shows it is reported only once while it waits for settings.
            Thread.Sleep(2500)
            Dim lstWarnings As List(Of String) = run.ServiceEntries().Where(Function(e) e.Contains("could not be loaded")).ToList()
            Assert.Single(lstWarnings)
            ' EntryType 2 is EventLogEntryType.Warning.
            Assert.Contains("EntryType: 2", lstWarnings(0))

            run.WriteProperties(ServiceRun.QuietProperties())
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))
            Assert.True(run.WaitForServiceEntry("pcGuardIT service started."))
            run.Stop()
            ' After Stop, the newest service entry must be the stop message: nothing is logged
            ' after it.
            Assert.Contains("pcGuardIT service stopped.", run.ServiceEntries().Last())
        End Using
    End Sub

    <Fact>
    Public Sub ReloadsWhenTheMarkerAppears()
        Using run As New ServiceRun
            ' Without a send time every tick fails on it, and the service still goes on.
            Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
            ' With an empty send time, each timer tick fails on it; the test expects the reload to
            ' work anyway.
            clsProperties.LogTimeToSend = ""
            run.WriteProperties(clsProperties)
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))
            ' Writing the marker in Temp asks for a reload; the test then expects the service to
            ' have deleted it.
            File.WriteAllText(run.AppFile("Temp\pcGuardIT.ConfigurationChanged.tmp"), vbCr)
            Assert.True(run.WaitForServiceEntry("Configuration reloaded."))
            Assert.False(File.Exists(run.AppFile("Temp\pcGuardIT.ConfigurationChanged.tmp")))

            ' A reload of unreadable settings fails; they load again once they are whole.
            File.WriteAllText(run.AppFile("pcGuardIT.Properties.xml"), "<ClassPcGuardITProperties>")
            ' The settings file now holds only an opening tag, so the reload this marker asks for
            ' cannot deserialize.
            File.WriteAllText(run.AppFile("Temp\pcGuardIT.ConfigurationChanged.tmp"), vbCr)
            Assert.True(run.WaitForServiceEntry("Configuration could not be loaded"))
            run.WriteProperties(ServiceRun.QuietProperties())
            ' Two reloads: the first one, and one after the whole file is back, with no new marker
            ' written, so the service is expected to retry on its own.
            Assert.True(ServiceRun.WaitFor(Function() run.ServiceEntries().Where(Function(e) e.Contains("Configuration reloaded.")).Count() = 2))
        End Using
    End Sub

    <Fact>
    Public Sub ClientPortInUseIsReportedOnceAndTheServiceGoesOn()
        ' IPAddress.Any with port 0 takes a free port for all addresses, so the service cannot
        ' bind its client server there. It is released only after the run is disposed.
        Dim listener As New TcpListener(IPAddress.Any, 0)
        listener.Start()
        Using run As New ServiceRun
            Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
            clsProperties.ClientServerPort = CStr(CType(listener.LocalEndpoint, IPEndPoint).Port)
            run.WriteProperties(clsProperties)
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))
            ' Three seconds let repeated attempts show up, so Assert.Single proves the busy port
            ' is reported once.
            Thread.Sleep(3000)
            Assert.Single(run.ServiceEntries().Where(Function(e) e.Contains("Could not initialize Remoting Server on Port: " & clsProperties.ClientServerPort)))
            ' The urgent-flag marker is still picked up, showing the service's loop goes on
            ' without its client server.
            File.WriteAllText(run.AppFile("Temp\pcGuardIT.UrgentFlag.tmp"), vbCr)
            Assert.True(run.WaitForServiceEntry("Urgent flag detected"))
        End Using
        listener.Stop()
    End Sub

    <Fact>
    Public Sub ReloadMovesTheClientRemotingServerToTheNewPort()
        Using run As New ServiceRun
            Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
            run.WriteProperties(clsProperties)
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))
            Dim iOldPort As Integer = CInt(clsProperties.ClientServerPort)
            ' A new free port, so the service can only answer on it once the reload has moved the
            ' client server.
            clsProperties.ClientServerPort = CStr(ServiceRun.FreePort())
            run.WriteProperties(clsProperties)
            File.WriteAllText(run.AppFile("Temp\pcGuardIT.ConfigurationChanged.tmp"), vbCr)
            Assert.True(run.WaitForServiceEntry("Configuration reloaded."))

            Assert.Equal("1.0.0.0", ClassRemotingClient.GetClientVersion("127.0.0.1", clsProperties.ClientServerPort))
            ' The TcpClient constructor connects at once, so a refused connection on the old port
            ' raises SocketException there.
            Assert.Throws(Of SocketException)(Sub() Call New TcpClient("127.0.0.1", iOldPort).Close())
            Assert.DoesNotContain(run.ServiceEntries(), Function(e) e.Contains("Could not initialize") OrElse e.Contains("Error initializing"))
            ' The reloaded service goes on: the next urgent flag is taken.
            File.WriteAllText(run.AppFile("Temp\pcGuardIT.UrgentFlag.tmp"), vbCr)
            Assert.True(run.WaitForServiceEntry("Urgent flag detected"))
        End Using
    End Sub

    ''' <summary>Writes events 1 to 4 of FilterSource into a watched log, then stops the service.</summary>
    Private Shared Function CollectWithFilter(ByVal bUserNameInFilter As Boolean) As String
        Using run As New ServiceRun
            Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
            ' Mail is switched on, as in the urgent and daily tests.
            clsProperties.CommSendEmail = True
            clsProperties.UserNameForEventLogFilter = bUserNameInFilter
            run.WriteProperties(clsProperties)
            run.WriteEvent("WatchLog", "FilterSource", 9, "written before the start")
            ' A row without a user name is skipped; the rows after it still count.
            WriteFilter(run, "WatchLog", {7, False, False, DBNull.Value}, {1, False, False, ""}, {2, False, False, "someone"}, {3, True, False, ""})
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))
            For i As Integer = 1 To 4
                run.WriteEvent("WatchLog", "FilterSource", i, "event number " & i)
            Next
            ' Two seconds let the service pick up the four events; the collected file is read
            ' after Stop, so it shows what was kept.
            Thread.Sleep(2000)
            run.Stop()
            Return Collected(run, "WatchLog")
        End Using
    End Function

    <Fact>
    Public Sub FilterDropsUncheckedKindsAndKeepsTheRest()
        Dim strCollected As String = CollectWithFilter(False)
        ' Without the user name in the key, rows 1 and 2 match by EventID alone and are unchecked,
        ' so both events are dropped. Event 3's row is checked, and event 4 has no row, so both
        ' are kept.
        Assert.DoesNotContain("event number 1", strCollected)
        Assert.DoesNotContain("event number 2", strCollected)
        Assert.Contains("event number 3", strCollected)
        Assert.Contains("event number 4", strCollected)
        Assert.DoesNotContain("written before the start", strCollected)
    End Sub

    <Fact>
    Public Sub UserNameJoinsTheFilterKeyWhenSwitchedOn()
        Dim strCollected As String = CollectWithFilter(True)
        ' With the user name in the key, row 2's "someone" no longer matches event 2, so it is
        ' kept, while row 1's empty name still matches event 1.
        Assert.DoesNotContain("event number 1", strCollected)
        Assert.Contains("event number 2", strCollected)
    End Sub

    <Fact>
    Public Sub CollectedEventsOutliveARestartAndGoOutWithTheUrgentMail()
        ' The first run only collects; a stop sends no mail. The second run must still hold that
        ' event, and urgent event 5, checked and urgent in the filter, sends a mail with both.
        Using run As New ServiceRun, smtp As New SmtpSink
            Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
            clsProperties.CommSendEmail = True
            run.WriteProperties(clsProperties)
            run.WriteEvent("WatchLog", "FilterSource", 9, "written before the start")
            WriteFilter(run, "WatchLog", {5, True, True, ""})
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))
            run.WriteEvent("WatchLog", "FilterSource", 3, "collected in the first run")
            Thread.Sleep(1500)
            run.Stop()
            Assert.Empty(smtp.Mails)

            run.Start()
            ' The log folder outlives the first run, so two start messages mean the second start
            ' has come.
            Assert.True(ServiceRun.WaitFor(Function() run.ServiceEntries().Where(Function(e) e.Contains("service started.")).Count() = 2))
            run.WriteEvent("WatchLog", "FilterSource", 5, "an urgent one <over 90%>")
            Dim strMail As String = smtp.WaitForMail()
            ' The urgent report's subject carries URGENT, unlike the daily one.
            Assert.Contains("Subject: pcGuardIT URGENT log from " & Environment.MachineName, strMail)
            Assert.Contains("collected in the first run", strMail)
            ' A message's own markup shows as text.
            Assert.Contains("an urgent one &lt;over 90%&gt;", strMail)
            Assert.True(run.WaitForServiceEntry("Urgent flag detected"))
            Assert.True(run.WaitForServiceEntry("Mail sent."))
        End Using
    End Sub

    <Fact>
    Public Sub FailedMailIsReportedAndKeepsTheEventsForTheNextReport()
        ' No SmtpSink is made, so nothing of this test listens on port 25 and sending fails.
        Using run As New ServiceRun
            Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
            clsProperties.CommSendEmail = True
            run.WriteProperties(clsProperties)
            run.WriteEvent("WatchLog", "FilterSource", 9, "written before the start")
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))
            run.WriteEvent("WatchLog", "FilterSource", 3, "kept after a failed mail")
            Thread.Sleep(1500)
            ' No SMTP server listens: the urgent report fails.
            File.WriteAllText(run.AppFile("Temp\pcGuardIT.UrgentFlag.tmp"), vbCr)
            ' Sending may take long to fail, so up to 60 s are allowed.
            Assert.True(run.WaitForServiceEntry("Sending mail failed.", 60))
            Assert.True(run.ServiceEntries().Any(Function(e) e.Contains("Error while sending mail.")))
            run.Stop()
            ' The collected file still holds the event after the failed mail, ready for the next
            ' report.
            Assert.Contains("kept after a failed mail", Collected(run, "WatchLog"))
        End Using
    End Sub

    ''' <summary>Settings that mail the report at the current minute; near a minute's end it waits
    ''' for the next one, so that the service starts within the minute.</summary>
    Private Shared Function MailThisMinute() As ClassPcGuardITProperties
        ' Past second 45 it sleeps until about two seconds into the next minute: at second 50 it
        ' sleeps (62 - 50) = 12 s. The service then has at least about 45 s of the chosen minute.
        If Now.Second > 45 Then Thread.Sleep((62 - Now.Second) * 1000)
        Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
        clsProperties.CommSendEmail = True
        ' Twenty-four-hour "HH:mm", in the same form as QuietProperties' "03:00".
        clsProperties.LogTimeToSend = Now.ToString("HH:mm")
        Return clsProperties
    End Function

    <Fact>
    Public Sub DailyMailAtLogTimeToSendWithTheWholeReport()
        Using run As New ServiceRun, smtp As New SmtpSink
            Dim clsProperties As ClassPcGuardITProperties = MailThisMinute()
            run.WriteProperties(clsProperties)
            ' Root drive checked, written by hand in the form the report reads.
            File.WriteAllText(run.AppFile("pcGuardIT.DriveConfiguration.xml"), "<DriveConfiguration><Drive><DriveID>/</DriveID><Checked>true</Checked></Drive></DriveConfiguration>")
            ' The service exe is watched with activity Existant, so the report lists its name.
            File.WriteAllText(run.AppFile("pcGuardIT.FileConfiguration.xml"), "<FileConfiguration><File><FilePathAndName>" & run.AppFile("PcGuardITService.exe") & "</FilePathAndName><Checked>true</Checked><Activity>FileActivityType.Existant</Activity></File></FileConfiguration>")
            run.Start()

            Dim strMail As String = smtp.WaitForMail()
            Assert.Contains("Subject: pcGuardIT log from " & Environment.MachineName, strMail)
            Assert.Contains("Debian", strMail)
            ' Splitting on the lowercase header and subtracting one counts its occurrences: two
            ' GIF parts, matching the image0 and image1 references.
            Assert.Equal(2, strMail.Split({"content-type: image/gif"}, StringSplitOptions.None).Length - 1)
            Assert.Contains("<img src='cid:image0'>", strMail)
            Assert.Contains("<img src='cid:image1'>", strMail)
            Assert.Contains("Local disk", strMail)
            Assert.Contains("PcGuardITService.exe", strMail)
            ' Without a licence the report is the demo report.
            Assert.Contains("Demo version", strMail)
            ' The CPU image is left in Temp after it is made for the mail.
            Assert.True(File.Exists(run.AppFile("Temp\CpuRaster.gif")))
        End Using
    End Sub

    <Fact>
    Public Sub NoMailOnADayThatIsNotChosen()
        Using run As New ServiceRun, smtp As New SmtpSink
            Dim clsProperties As ClassPcGuardITProperties = MailThisMinute()
            ' A send time of this minute, but every-day sending off and LogSendDays all zeros, so
            ' the test expects no chosen day and no mail.
            clsProperties.LogSendEveryDay = False
            clsProperties.LogSendDays = "0000000"
            run.WriteProperties(clsProperties)
            run.Start()
            Assert.True(run.WaitForServiceEntry("pcGuardIT service started."))
            ' Three seconds inside the chosen minute, during which the daily mail would have been
            ' sent.
            Thread.Sleep(3000)
            Assert.Empty(smtp.Mails)
        End Using
    End Sub

    <Fact>
    Public Sub SyslogGetsEachKeptEvent()
        ' The UdpClient binds a free loopback port, which becomes the service's syslog port.
        Using run As New ServiceRun, udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
            clsProperties.CommSyslog = True
            clsProperties.SyslogServerIp = "127.0.0.1"
            clsProperties.SyslogServerPort = CStr(CType(udp.Client.LocalEndPoint, IPEndPoint).Port)
            run.WriteProperties(clsProperties)
            ' Written before the start, so it must not be sent; Receive takes the first datagram,
            ' which must then be event 42.
            run.WriteEvent("SysLog", "SyslogSource", 1, "before")
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))
            run.WriteEvent("SysLog", "SyslogSource", 42, "to the syslog server")

            ' After 20 s Receive throws a SocketException instead of waiting forever.
            udp.Client.ReceiveTimeout = 20000
            Dim remote As New IPEndPoint(IPAddress.Any, 0)
            Dim strDatagram As String = Encoding.UTF8.GetString(udp.Receive(remote))
            Assert.StartsWith("SyslogSource: SysLog: Information: ", strDatagram)
            ' Fields are separated by ": ", so the event id appears as ": 42: ".
            Assert.Contains(": 42: ", strDatagram)
            ' Without a licence the message text is withheld.
            Assert.Contains("Demo Version restriction", strDatagram)
        End Using
    End Sub

    <Fact>
    Public Sub EnterpriseServerGetsTheClientItsAdaptersAndItsEvents()
        Using run As New ServiceRun
            Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
            clsProperties.CommRemoting = True
            clsProperties.EnterpriseServerIp = "127.0.0.1"
            ' The enterprise server starts first, because its port goes into the settings.
            clsProperties.EnterpriseServerPort = CStr(run.StartEnterpriseServer())
            run.WriteProperties(clsProperties)
            run.WriteEvent("EntLog", "EntSource", 1, "before")
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))
            run.WriteEvent("EntLog", "EntSource", 77, "to the enterprise server")

            ' Polls until the events table has any row; sqlite3 runs again each poll.
            Assert.True(ServiceRun.WaitFor(Function() run.Query("SELECT Message FROM events").Length > 0))
            ' Assert.Single returns the only row, so the "before" event must not have been sent.
            Assert.Equal("EntLog|Information|EntSource|77|to the enterprise server", Assert.Single(run.Query("SELECT EventLogType, EntryType, Source, EventID, Message FROM events")))
            Assert.Equal(Environment.MachineName & "|1.0.0.0", Assert.Single(run.Query("SELECT NetworkName, Version FROM clients")))
            ' Each adapter that ClassNetwork.GetNetworkInfo reports on this machine must appear as
            ' one MAC|IP row.
            For Each clsAdapter As ClassNetworkInfo In ClassNetwork.GetNetworkInfo()
                Assert.Contains(clsAdapter.MacAddress & "|" & clsAdapter.IpAddress, run.Query("SELECT MacAddress, IpAddress FROM clientnetwork"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ClientRemotingServerAnswersOtherProcesses()
        Using run As New ServiceRun
            Dim clsProperties As ClassPcGuardITProperties = ServiceRun.QuietProperties()
            run.WriteProperties(clsProperties)
            run.Start()
            Assert.True(run.WaitForServiceEntry("Configuration loaded."))

            ' The client server is asked from this test process, over the port in the settings.
            Assert.Equal("1.0.0.0", ClassRemotingClient.GetClientVersion("127.0.0.1", clsProperties.ClientServerPort))
            Dim clsRemote As ClassPcGuardITProperties = ClassRemotingClient.GetClientProperties("127.0.0.1", clsProperties.ClientServerPort)
            Assert.Equal("admin@localhost", clsRemote.MailTo)
            Assert.Equal(clsProperties.ClientServerPort, clsRemote.ClientServerPort)
            ClassRemotingClient.SendNotificationText("127.0.0.1", clsProperties.ClientServerPort, "shown in the tray")
            ' The notification text ends up, unchanged, in a Temp file.
            Assert.Equal("shown in the tray", File.ReadAllText(run.AppFile("Temp\pcGuardIT.SysTrayMessage.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub PerformanceSamplesAddToTheSavedDaySlots()
        ' The first sample, half a minute after the start, falls into the slot of the start.
        Do Until CInt(Now.TimeOfDay.TotalMinutes) \ 2 = CInt(Now.AddSeconds(50).TimeOfDay.TotalMinutes) \ 2
            Thread.Sleep(1000)
        Loop
        Using run As New ServiceRun
            ' 721 values cover every slot index, from 0 up to 720 when CInt rounds 1439.6 minutes
            ' up to 1440. The trailing comma leaves one empty field at the end.
            Dim strLine As String = String.Concat(Enumerable.Repeat("1,", 721))
            File.WriteAllText(run.AppFile("Temp\pcGuardIT.PerfData.Cpu.dat"), strLine & vbLf & strLine & vbLf)
            ' Memory data saved two days ago: none of its slots is today's.
            File.WriteAllText(run.AppFile("Temp\pcGuardIT.PerfData.Mem.dat"), strLine & vbLf & strLine & vbLf)
            ' Dated two days back, so none of its saved slots belongs to today.
            File.SetLastWriteTime(run.AppFile("Temp\pcGuardIT.PerfData.Mem.dat"), Now.AddDays(-2))
            run.WriteProperties(ServiceRun.QuietProperties())
            run.Start()
            Assert.True(run.WaitForServiceEntry("pcGuardIT service started."))
            ' Up to 45 s for the service to rewrite the memory file, taken as the sign that the
            ' first sample is saved.
            Assert.True(ServiceRun.WaitFor(Function() File.GetLastWriteTime(run.AppFile("Temp\pcGuardIT.PerfData.Mem.dat")) > Now.AddMinutes(-1), 45))
            Dim iSlot As Integer = CInt(Now.TimeOfDay.TotalMinutes) \ 2

            Dim astrCounts() As String = File.ReadAllLines(run.AppFile("Temp\pcGuardIT.PerfData.Cpu.dat"))(1).Split(","c)
            ' The saved 1 at this slot gains the first sample, giving 2.
            Assert.Equal("2", astrCounts(iSlot))
            ' The slot after the current one is expected reset to 0.
            Assert.Equal("0", astrCounts(iSlot + 1))
            ' A slot far from the current one (0 if the slot is past 10, else 720) keeps the saved
            ' 1.
            Assert.Equal("1", astrCounts(If(iSlot > 10, 0, 720)))
            ' The memory counter reads this machine's memory in use.
            Dim astrMem() As String = File.ReadAllLines(run.AppFile("Temp\pcGuardIT.PerfData.Mem.dat"))
            ' The first line at this slot holds a memory value, which must be above zero.
            Assert.True(CInt(astrMem(0).Split(","c)(iSlot)) > 0)
            ' The stale second line restarts: this slot counts only the new sample, and the far
            ' slot is reset to 0.
            Assert.Equal("1", astrMem(1).Split(","c)(iSlot))
            Assert.Equal("0", astrMem(1).Split(","c)(If(iSlot > 10, 0, 720)))
        End Using
    End Sub

End Class
