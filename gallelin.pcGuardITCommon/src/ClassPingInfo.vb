''' <summary>
''' Serializable record of an adapter's addresses, network name, connect time and ping value, all
''' strings.
''' </summary>
<Serializable()> Public Class ClassPingInfo
    Public MacAddress As String = ""
    Public IpAddress As String = ""
    Public NetworkName As String = ""
    Public ConnectDateTime As String = ""
    Public PingValue As String = ""
End Class
