Imports System.Runtime.Remoting

''' <summary>
''' Each method follows one sequence: register a new TcpChannel, get a proxy for a fixed URI on the
''' given host and port, make a single remote call, then stop and unregister the channel. Every
''' exception is swallowed, so failure shows only as the default result: False, an empty string, or
''' a default-valued properties object.
''' </summary>
Public Class ClassRemotingClient

    <MTAThread()> _
    Shared Function SendNotificationText(ByVal strIpAddress As String, ByVal strIpPort As String, ByVal strNotificationText As String) As Boolean
        Dim clsClientRemoting As ClassClientRemotingLibrary
        ' Built without a port, this channel only makes outgoing calls; it lives for this one call
        ' and is removed at the end.
        Dim clsChannel As New System.Runtime.Remoting.Channels.Tcp.TcpChannel
        Dim bReturn As Boolean = False
        Try
            Channels.ChannelServices.RegisterChannel(clsChannel)
        Catch ex As Exception
        End Try
        Try
            ' GetObject only builds a proxy and does not contact the host, so an unreachable
            ' address or wrong port surfaces as an exception from ShowNotificationText below,
            ' which leaves False.
            clsClientRemoting = Activator.GetObject(GetType(ClassClientRemotingLibrary), "tcp://" & strIpAddress & ":" & strIpPort & "/pcGuardITClient")
            If clsClientRemoting Is Nothing Then
                bReturn = False
                ' Exit Try skips to the channel cleanup, so the channel is released on this path
                ' too.
                Exit Try
            End If
            bReturn = clsClientRemoting.ShowNotificationText(strNotificationText)
        Catch ex As Exception
        End Try
        clsChannel.StopListening(Nothing)
        ' Unregistered only if it was registered: with a "tcp" channel of the caller's own, or a
        ' call at the same time, the registration above fails and the call goes through that one.
        If Array.IndexOf(Channels.ChannelServices.RegisteredChannels, clsChannel) >= 0 Then Channels.ChannelServices.UnregisterChannel(clsChannel)
        clsChannel = Nothing
        clsClientRemoting = Nothing
        Return bReturn
    End Function

    <MTAThread()> _
    Shared Function SendEventToRemotingServer(ByVal strIpAddress As String, ByVal strIpPort As String, ByVal clsRemotingEvent As ClassRemotingEvents) As Boolean
        Dim clsServerRemoting As ClassServerServiceRemotingLibrary
        Dim clsChannel As New System.Runtime.Remoting.Channels.Tcp.TcpChannel
        Dim bReturn As Boolean = False
        Try
            Channels.ChannelServices.RegisterChannel(clsChannel)
        Catch ex As Exception
        End Try
        Try
            ' The three Send...ToRemotingServer methods target the "/pcGuardIT" endpoint, while
            ' the notification, version and properties calls target a client's "/pcGuardITClient"
            ' endpoint; the port must be the one that side listens on.
            clsServerRemoting = Activator.GetObject(GetType(ClassServerServiceRemotingLibrary), "tcp://" & strIpAddress & ":" & strIpPort & "/pcGuardIT")
            If clsServerRemoting Is Nothing Then
                bReturn = False
                Exit Try
            End If
            bReturn = clsServerRemoting.StoreEvent(clsRemotingEvent)
        Catch ex As Exception
        End Try
        clsChannel.StopListening(Nothing)
        If Array.IndexOf(Channels.ChannelServices.RegisteredChannels, clsChannel) >= 0 Then Channels.ChannelServices.UnregisterChannel(clsChannel)
        clsChannel = Nothing
        clsServerRemoting = Nothing
        Return bReturn
    End Function

    <MTAThread()> _
    Shared Function SendMachineInfoToRemotingServer(ByVal strIpAddress As String, ByVal strIpPort As String, ByVal clsMachineInfo As ClassMachineInfo) As Boolean
        Dim clsServerRemoting As ClassServerServiceRemotingLibrary
        Dim clsChannel As New System.Runtime.Remoting.Channels.Tcp.TcpChannel
        Dim bReturn As Boolean = False
        Try
            Channels.ChannelServices.RegisterChannel(clsChannel)
        Catch ex As Exception
        End Try
        Try
            clsServerRemoting = Activator.GetObject(GetType(ClassServerServiceRemotingLibrary), "tcp://" & strIpAddress & ":" & strIpPort & "/pcGuardIT")
            If clsServerRemoting Is Nothing Then
                bReturn = False
                Exit Try
            End If
            ' ClassMachineInfo is marked Serializable, so the server receives a copy; changes made
            ' there do not reach this object.
            bReturn = clsServerRemoting.StoreClient(clsMachineInfo)
        Catch ex As Exception
        End Try
        clsChannel.StopListening(Nothing)
        If Array.IndexOf(Channels.ChannelServices.RegisteredChannels, clsChannel) >= 0 Then Channels.ChannelServices.UnregisterChannel(clsChannel)
        clsChannel = Nothing
        clsServerRemoting = Nothing
        Return bReturn
    End Function

    <MTAThread()> _
    Shared Function SendNetworkInfoToRemotingServer(ByVal strIpAddress As String, ByVal strIpPort As String, ByVal clsNetworkInfo As ClassNetworkInfo) As Boolean
        Dim clsServerRemoting As ClassServerServiceRemotingLibrary
        Dim clsChannel As New System.Runtime.Remoting.Channels.Tcp.TcpChannel
        Dim bReturn As Boolean = False
        Try
            Channels.ChannelServices.RegisterChannel(clsChannel)
        Catch ex As Exception
        End Try
        Try
            clsServerRemoting = Activator.GetObject(GetType(ClassServerServiceRemotingLibrary), "tcp://" & strIpAddress & ":" & strIpPort & "/pcGuardIT")
            If clsServerRemoting Is Nothing Then
                bReturn = False
                Exit Try
            End If
            bReturn = clsServerRemoting.StoreNetworkInfo(clsNetworkInfo)
        Catch ex As Exception
        End Try
        clsChannel.StopListening(Nothing)
        If Array.IndexOf(Channels.ChannelServices.RegisteredChannels, clsChannel) >= 0 Then Channels.ChannelServices.UnregisterChannel(clsChannel)
        clsChannel = Nothing
        clsServerRemoting = Nothing
        Return bReturn
    End Function

    <MTAThread()> _
    Shared Function GetClientVersion(ByVal strIpAddress As String, ByVal strIpPort As String) As String
        Dim clsClientRemoting As ClassClientRemotingLibrary
        Dim clsChannel As New System.Runtime.Remoting.Channels.Tcp.TcpChannel
        Dim bReturn As Boolean = False
        Dim strReturn As String = ""
        Try
            Channels.ChannelServices.RegisterChannel(clsChannel)
        Catch ex As Exception
        End Try
        Try
            clsClientRemoting = Activator.GetObject(GetType(ClassClientRemotingLibrary), "tcp://" & strIpAddress & ":" & strIpPort & "/pcGuardITClient")
            If clsClientRemoting Is Nothing Then
                bReturn = False
                Exit Try
            End If
            ' An empty result means either the call failed or the client returned no version; the
            ' two are not told apart.
            strReturn = clsClientRemoting.GetClientVersion()
        Catch ex As Exception
        End Try
        clsChannel.StopListening(Nothing)
        If Array.IndexOf(Channels.ChannelServices.RegisteredChannels, clsChannel) >= 0 Then Channels.ChannelServices.UnregisterChannel(clsChannel)
        clsChannel = Nothing
        clsClientRemoting = Nothing
        Return strReturn
    End Function

    <MTAThread()> _
    Shared Function GetClientProperties(ByVal strIpAddress As String, ByVal strIpPort As String) As ClassPcGuardITProperties
        Dim clsClientRemoting As ClassClientRemotingLibrary
        Dim clsChannel As New System.Runtime.Remoting.Channels.Tcp.TcpChannel
        ' Starts as a fresh default object, so any failure returns defaults such as
        ' EnterpriseServerPort "15121" and SyslogServerPort "514" rather than Nothing.
        Dim clsReturn As New ClassPcGuardITProperties
        Try
            Channels.ChannelServices.RegisterChannel(clsChannel)
        Catch ex As Exception
        End Try
        Try
            clsClientRemoting = Activator.GetObject(GetType(ClassClientRemotingLibrary), "tcp://" & strIpAddress & ":" & strIpPort & "/pcGuardITClient")
            If clsClientRemoting Is Nothing Then
                Exit Try
            End If
            Dim strXml As String = ""
            ' The client sends its settings as XML text, which is parsed here into the same type.
            strXml = clsClientRemoting.GetClientProperties()
            Dim strr As New System.IO.StringReader(strXml)
            Dim xrs As New System.Xml.XmlReaderSettings
            ' DTDs are refused and no resolver is set, so received text with a DOCTYPE makes
            ' parsing throw, no external resource is fetched, and the default object is returned.
            xrs.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            xrs.XmlResolver = Nothing
            Dim xs As New System.Xml.Serialization.XmlSerializer(clsReturn.GetType)

            ' Deserialize fills the object through its property setters, so an empty
            ' MailPictureFormat comes back as "PNG"; unlike LoadProperties, no FUNC_Listen is
            ' applied, so both passwords stay as the received text holds them.
            clsReturn = xs.Deserialize(System.Xml.XmlReader.Create(strr, xrs))
        Catch ex As Exception
        End Try
        clsChannel.StopListening(Nothing)
        If Array.IndexOf(Channels.ChannelServices.RegisteredChannels, clsChannel) >= 0 Then Channels.ChannelServices.UnregisterChannel(clsChannel)
        clsChannel = Nothing
        clsClientRemoting = Nothing
        Return clsReturn
    End Function

End Class
