Imports System.Management

''' <summary>
''' Serializable record of one machine's details, sent to the server by value in
''' SendMachineInfoToRemotingServer; every field is text, empty until set.
''' </summary>
<Serializable()> Public Class ClassMachineInfo
    Public NetworkName As String = ""
    Public IpAddress As String = ""
    Public OsType As String = ""
    Public OsVersion As String = ""
    Public AmountOfRam As String = ""
    Public SystemType As String = ""
    Public Version As String = ""
    Public PaperKey As String = ""
    Public LastConnectDateTime As String = ""
    Public EntryDateTime As String = ""
End Class
