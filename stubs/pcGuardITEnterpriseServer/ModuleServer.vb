' Stand-in for the enterprise server program, which the first commit does not hold: it hosts
' ClassServerServiceRemotingLibrary as the well-known service "pcGuardIT" on a TCP channel, so
' that clients store their events, client record and network adapters into its database.
Imports System.Configuration
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Threading

Module ModuleServer

    Sub Main()
        Dim iPort As Integer = CInt(ConfigurationManager.AppSettings("EnterpriseServerPort"))
        ChannelServices.RegisterChannel(New TcpChannel(iPort), False)
        ' One object a call: each call opens its own database connection.
        RemotingConfiguration.RegisterWellKnownServiceType(GetType(gallelin.pcGuardITCommon.ClassServerServiceRemotingLibrary), "pcGuardIT", WellKnownObjectMode.SingleCall)
        Console.WriteLine("pcGuardIT enterprise server listening on port " & iPort)
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Module
