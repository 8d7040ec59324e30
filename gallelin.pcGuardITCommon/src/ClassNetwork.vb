Imports System.Management

Public Class ClassNetwork

    Shared Function funcGetIpAddressByName(ByVal strHostName As String) As String
        Dim i As Integer
        Dim strIpAddress As String = ""
        Try
            Dim ipAddress() As System.Net.IPAddress
            Dim hostinfo As System.Net.IPHostEntry
            hostinfo = System.Net.Dns.GetHostByName(strHostName)
            ipAddress = hostinfo.AddressList
            For i = 0 To ipAddress.Length - 1
                strIpAddress = strIpAddress & ipAddress(i).ToString & " "
            Next
        Catch ex As Exception
        End Try
        Return strIpAddress
    End Function

    ''' <summary>
    ''' Queries WMI's Win32_NetworkAdapterConfiguration and returns one ClassNetworkInfo per
    ''' IP-enabled adapter, keyed by MAC address.
    ''' </summary>
    Shared Function GetNetworkInfo() As Microsoft.VisualBasic.Collection
        Dim clsReturn As New Microsoft.VisualBasic.Collection
        Dim objAdapConfig As System.Management.ManagementClass
        objAdapConfig = New System.Management.ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim objAdapConfigCol As ManagementObjectCollection = objAdapConfig.GetInstances
        For Each objAdapConfigColInstance As ManagementObject In objAdapConfigCol
            If objAdapConfigColInstance.Item("IPEnabled") = True Then
                Try
                    Dim clsNetwork As New ClassNetworkInfo
                    clsNetwork.Description = objAdapConfigColInstance.Item("Description").ToString
                    clsNetwork.DhcpActive = objAdapConfigColInstance.Item("DHCPEnabled").ToString
                    Dim strIps() As String
                    strIps = objAdapConfigColInstance.Item("IpAddress")
                    ' Only the first entry of each address list is kept, here and for the gateway
                    ' and subnet below.
                    clsNetwork.IpAddress = strIps(0)
                    clsNetwork.LastPingValue = "-1"
                    clsNetwork.MacAddress = objAdapConfigColInstance.Item("MacAddress").ToString
                    ' __SERVER is the WMI system property holding the name of the computer that
                    ' answered the query.
                    clsNetwork.NetworkName = objAdapConfigColInstance.Item("__SERVER").ToString
                    strIps = objAdapConfigColInstance.Item("DefaultIpGateway")
                    ' An adapter without a default gateway is listed with none.
                    If strIps IsNot Nothing Then clsNetwork.StandardGateway = strIps(0)
                    strIps = objAdapConfigColInstance.Item("IPSubnet")
                    clsNetwork.SubnetMask = strIps(0)
                    ' A duplicate MAC key makes Add throw, as does a null value read above other
                    ' than the gateway; the Catch then drops just that adapter and the loop goes
                    ' on.
                    clsReturn.Add(clsNetwork, clsNetwork.MacAddress)
                Catch ex As Exception
                End Try
            End If
        Next
        Return clsReturn
    End Function

End Class
