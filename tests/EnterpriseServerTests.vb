Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports gallelin.pcGuardITCommon
Imports Xunit

''' <summary>The enterprise server storing what clients send, through remoting calls to it.</summary>
Public Class EnterpriseServerTests

    ''' <summary>
    ''' Sending the same network name twice must leave one row holding the second call's values, so
    ''' the server updates the existing client rather than adding another.
    ''' </summary>
    <Fact>
    Public Sub ClientIsOneRowUpdatedOnEachCall()
        Using run As New ServiceRun
            ' The server's port comes back as a number, and the remoting client calls take it as a
            ' string.
            Dim strPort As String = CStr(run.StartEnterpriseServer())
            Dim clsMachine As New ClassMachineInfo
            clsMachine.NetworkName = "client01"
            clsMachine.OsType = "first os"
            clsMachine.LastConnectDateTime = "2026-01-02 03:04:05"
            Assert.True(ClassRemotingClient.SendMachineInfoToRemotingServer("127.0.0.1", strPort, clsMachine))
            clsMachine.OsType = "second os"
            clsMachine.LastConnectDateTime = "2026-02-03 04:05:06"
            Assert.True(ClassRemotingClient.SendMachineInfoToRemotingServer("127.0.0.1", strPort, clsMachine))

            ' EntryDateTime is checked only by length, 14 characters, because its value depends on
            ' when the test runs. LastConnectDateTime comes back with every separator removed.
            Dim astrRows() As String = run.Query("SELECT NetworkName, OsType, LastConnectDateTime, length(EntryDateTime) FROM clients")
            Assert.Equal("client01|second os|20260203040506|14", Assert.Single(astrRows))
        End Using
    End Sub

    <Fact>
    Public Sub NetworkAdaptersAreKeyedByMacAddress()
        Using run As New ServiceRun
            Dim strPort As String = CStr(run.StartEnterpriseServer())
            For Each strMac As String In {"00:11:22:33:44:55", "66:77:88:99:AA:BB", "00:11:22:33:44:55"}
                Dim clsAdapter As New ClassNetworkInfo
                clsAdapter.MacAddress = strMac
                ' Each address ends in the current row count, so the sends get .0, .1 and then .2.
                ' The repeated MAC expecting .2 shows that its first row was overwritten, not
                ' duplicated.
                clsAdapter.IpAddress = "10.0.0." & run.Query("SELECT COUNT(*) FROM clientnetwork")(0)
                Assert.True(ClassRemotingClient.SendNetworkInfoToRemotingServer("127.0.0.1", strPort, clsAdapter))
            Next
            Assert.Equal({"00:11:22:33:44:55|10.0.0.2", "66:77:88:99:AA:BB|10.0.0.1"}, run.Query("SELECT MacAddress, IpAddress FROM clientnetwork ORDER BY MacAddress"))
        End Using
    End Sub

    <Fact>
    Public Sub EventsAreStoredWithTheirLogAndTime()
        Using run As New ServiceRun
            Dim strPort As String = CStr(run.StartEnterpriseServer())
            Dim clsEvent As New ClassRemotingEvents
            clsEvent.EventLogType = "Application"
            clsEvent.SendingMachine = "client01"
            clsEvent.EntryType = "Error"
            clsEvent.DateTime = "2026-12-15 10:11:12"
            clsEvent.Source = "src"
            clsEvent.EventID = "7"
            clsEvent.Message = "it's stored"
            ' The caller holds a "tcp" channel of its own, as the service does.
            Dim chnOwn As New TcpChannel
            ChannelServices.RegisterChannel(chnOwn, False)
            ' The Finally unregisters the channel even when the send throws, so it does not stay
            ' registered for later tests in the same process.
            Try
                Assert.True(ClassRemotingClient.SendEventToRemotingServer("127.0.0.1", strPort, clsEvent))
            Finally
                ChannelServices.UnregisterChannel(chnOwn)
            End Try
            ' DateTime is bracketed in the query because it is the column's name. The apostrophe
            ' in the message checks that the text reaches the table unchanged.
            Assert.Equal("Application|client01|Error|20261215101112|src|7|it's stored", Assert.Single(run.Query("SELECT EventLogType, SendingMachineName, EntryType, [DateTime], Source, EventID, Message FROM events")))
        End Using
    End Sub

End Class
