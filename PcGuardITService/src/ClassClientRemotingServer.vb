Imports System
Imports System.ServiceProcess
Imports System.Configuration.Install
Imports System.Web
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Lifetime


Public Class ClassClientRemotingServer

    Public ServerChannel As TcpChannel
    Public objRemotingClass As New gallelin.pcGuardITCommon.ClassClientRemotingLibrary

    <MTAThread()> _
    Public Shared Function StartServer(ByRef _Channel As TcpChannel, ByRef objRemotingEventLogClass As gallelin.pcGuardITCommon.ClassClientRemotingLibrary, ByVal strPort As String) As String


        ' A port that is in use or not a number throws to the caller, which reports it.
        _Channel = New TcpChannel(CInt(strPort))
        ChannelServices.RegisterChannel(_Channel)

        ' The well-known type is registered once: after a reload that moves the port, the channel on the new port serves it.
        If RemotingConfiguration.GetRegisteredWellKnownServiceTypes().Length = 0 Then
            RemotingConfiguration.RegisterWellKnownServiceType(GetType(gallelin.pcGuardITCommon.ClassClientRemotingLibrary), "pcGuardITClient", WellKnownObjectMode.Singleton)
        End If


    End Function

    <MTAThread()> _
    Public Shared Function StopServer(ByRef channel As TcpChannel, ByRef objRemotingClient As gallelin.pcGuardITCommon.ClassClientRemotingLibrary) As Object

        RemotingServices.Disconnect(objRemotingClient)
        ' The first start has no channel yet to unregister.
        If channel IsNot Nothing Then ChannelServices.UnregisterChannel(channel)
        System.GC.Collect()
        System.GC.WaitForPendingFinalizers()


    End Function

End Class
