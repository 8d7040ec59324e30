' Stand-in for System.Management (WMI), which throws NotImplementedException under Mono.
' It answers the WMI classes that ClassNetwork and ClassWMI query, from this machine's own data:
' Win32_ComputerSystem, Win32_OperatingSystem, Win32_LogicalDisk and
' Win32_NetworkAdapterConfiguration. Only the members they call are here.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

Namespace System.Management

    ''' <summary>One instance of a WMI class: its properties by name, case-insensitive as in WMI.</summary>
    Public Class ManagementObject
        Private ReadOnly _properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>
        ''' Asking for a property this instance lacks gives Nothing in this stub, unlike WMI, which
        ''' throws a ManagementException ("Not found").
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal strPropertyName As String) As Object
            Get
                Dim value As Object = Nothing
                _properties.TryGetValue(strPropertyName, value)
                Return value
            End Get
        End Property

        Friend Sub SetValue(ByVal strPropertyName As String, ByVal value As Object)
            _properties(strPropertyName) = value
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    ''' <summary>A WMI class by name; GetInstances reads this machine.</summary>
    Public Class ManagementClass
        Private ReadOnly _strClassName As String

        Public Sub New(ByVal strPath As String)
            _strClassName = strPath
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim colInstances As New ManagementObjectCollection
            ' A class name not listed here gives an empty collection in this stub, unlike WMI,
            ' which throws a ManagementException for an invalid class when the instances are
            ' enumerated.
            Select Case _strClassName.ToLowerInvariant()
                Case "win32_computersystem"
                    Dim obj As ManagementObject = NewInstance()
                    obj.SetValue("Name", Environment.MachineName)
                    ' WMI gives TotalPhysicalMemory as an unsigned 64-bit number; this stub gives
                    ' the byte count as a string, so callers that read it as a number must convert
                    ' it.
                    obj.SetValue("TotalPhysicalMemory", CStr(ReadMemTotalKb() * 1024))
                    obj.SetValue("SystemType", RuntimeInformation.OSArchitecture.ToString() & "-based PC")
                    colInstances.Add(obj)
                Case "win32_operatingsystem"
                    Dim obj As ManagementObject = NewInstance()
                    obj.SetValue("Caption", ReadKeyValue("/etc/os-release", "PRETTY_NAME"))
                    obj.SetValue("Version", ReadFirstLine("/proc/sys/kernel/osrelease"))
                    obj.SetValue("CSDVersion", "")
                    obj.SetValue("Description", ReadKeyValue("/etc/machine-info", "PRETTY_HOSTNAME"))
                    colInstances.Add(obj)
                Case "win32_logicaldisk"
                    For Each drive As DriveInfo In DriveInfo.GetDrives()
                        Try
                            If drive.IsReady Then
                                Dim obj As ManagementObject = NewInstance()
                                obj.SetValue("DeviceID", drive.Name)
                                obj.SetValue("DriveType", CInt(drive.DriveType))
                                obj.SetValue("Description", drive.DriveFormat)
                                obj.SetValue("VolumeName", drive.VolumeLabel)
                                obj.SetValue("ProviderName", "")
                                ' Size and FreeSpace are unsigned 64-bit numbers in WMI but
                                ' strings here.
                                obj.SetValue("Size", CStr(drive.TotalSize))
                                obj.SetValue("FreeSpace", CStr(drive.TotalFreeSpace))
                                colInstances.Add(obj)
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                Case "win32_networkadapterconfiguration"
                    For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                        If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                            colInstances.Add(AdapterConfiguration(nic))
                        End If
                    Next
            End Select
            Return colInstances
        End Function

        Private Shared Function NewInstance() As ManagementObject
            Dim obj As New ManagementObject
            obj.SetValue("__SERVER", Environment.MachineName)
            Return obj
        End Function

        ''' <summary>Array properties are Nothing when empty, as WMI gives them.</summary>
        Private Shared Function AdapterConfiguration(ByVal nic As NetworkInterface) As ManagementObject
            Dim obj As ManagementObject = NewInstance()
            Dim props As IPInterfaceProperties = nic.GetIPProperties()
            Dim lstAddresses As New List(Of String)
            Dim lstMasks As New List(Of String)
            For Each addr As UnicastIPAddressInformation In props.UnicastAddresses
                If addr.Address.AddressFamily = AddressFamily.InterNetwork Then
                    lstAddresses.Insert(0, addr.Address.ToString())
                    lstMasks.Insert(0, If(addr.IPv4Mask Is Nothing, "", addr.IPv4Mask.ToString()))
                Else
                    lstAddresses.Add(addr.Address.ToString())
                    lstMasks.Add("")
                End If
            Next
            Dim lstGateways As New List(Of String)
            For Each gateway As GatewayIPAddressInformation In props.GatewayAddresses
                lstGateways.Add(gateway.Address.ToString())
            Next
            Dim bDhcp As Boolean = False
            Try
                bDhcp = props.GetIPv4Properties().IsDhcpEnabled
            Catch ex As Exception
            End Try
            Dim abMac() As Byte = nic.GetPhysicalAddress().GetAddressBytes()
            obj.SetValue("Description", nic.Name)
            obj.SetValue("IPEnabled", nic.OperationalStatus = OperationalStatus.Up AndAlso lstAddresses.Count > 0)
            obj.SetValue("DHCPEnabled", bDhcp)
            obj.SetValue("IPAddress", NothingIfEmpty(lstAddresses))
            obj.SetValue("IPSubnet", NothingIfEmpty(lstMasks))
            obj.SetValue("DefaultIPGateway", NothingIfEmpty(lstGateways))
            obj.SetValue("MACAddress", BitConverter.ToString(abMac).Replace("-", ":"))
            Return obj
        End Function

        Private Shared Function NothingIfEmpty(ByVal lstValues As List(Of String)) As String()
            If lstValues.Count = 0 Then Return Nothing
            Return lstValues.ToArray()
        End Function

        Private Shared Function ReadMemTotalKb() As Long
            For Each strLine As String In File.ReadAllLines("/proc/meminfo")
                If strLine.StartsWith("MemTotal:") Then
                    Return CLng(strLine.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(1))
                End If
            Next
            Return 0
        End Function

        Private Shared Function ReadFirstLine(ByVal strFile As String) As String
            If Not File.Exists(strFile) Then Return ""
            Return File.ReadAllText(strFile).Trim()
        End Function

        Private Shared Function ReadKeyValue(ByVal strFile As String, ByVal strKey As String) As String
            If Not File.Exists(strFile) Then Return ""
            For Each strLine As String In File.ReadAllLines(strFile)
                If strLine.StartsWith(strKey & "=") Then
                    Return strLine.Substring(strKey.Length + 1).Trim(""""c)
                End If
            Next
            Return ""
        End Function
    End Class

End Namespace
