Imports System.IO
Imports gallelin.pcGuardITCommon
Imports Xunit

''' <summary>ClassWMI and ClassNetwork, through the WMI stand-in, against what this machine reports.</summary>
Public Class WmiTests

    <Fact>
    Public Sub ComputerAndDrivesAreThisMachines()
        ' With the third flag True, drive information is filled. Setting that flag False, as the
        ' next test does, leaves DriveInformation empty.
        Dim wmi As New ClassWMI(True, True, True, False)
        Assert.Equal(Shell("hostname"), wmi.ComputerName)
        Assert.Equal(Shell("uname -r"), wmi.OsVersion)
        Assert.Contains(wmi.OsName, File.ReadAllText("/etc/os-release"))
        ' free -b reports bytes, so the memory total is compared as a raw byte count in text form.
        Assert.Equal(Shell("free -b | awk '/^Mem:/ {print $2}'"), wmi.TotalPhysicalMemory)

        ' Drives are looked up by mount path, here the root "/".
        Dim root As ClassDrivesEntry = CType(wmi.DriveInformation("/"), ClassDrivesEntry)
        Assert.True(root.DrivePresent)
        Assert.Equal("3", root.DriveType)
        ' df -B1 gives the size in bytes, and tail -1 drops the header line.
        Assert.Equal(Shell("df -B1 --output=size / | tail -1"), root.DriveSize)
        ' Free space must be at least 1 byte and no larger than the drive size.
        Assert.InRange(CLng(root.DriveFreeSpace), 1L, CLng(root.DriveSize))
    End Sub

    <Fact>
    Public Sub OnlyTheAskedPartsAreRead()
        Dim wmi As New ClassWMI(True, True, False, False)
        Assert.NotEqual("", wmi.ComputerName)
        Assert.Equal(0, wmi.DriveInformation.Count)
    End Sub

    <Fact>
    Public Sub NetworkAdaptersAreThisMachines()
        Dim colAdapters As Collection = ClassNetwork.GetNetworkInfo()
        ' hostname -I prints every address separated by spaces, and each adapter's IP must be one
        ' of them.
        Dim strAddresses As String = Shell("hostname -I")
        Dim strRoutes As String = Shell("ip route")
        Assert.NotEqual(0, colAdapters.Count)
        For Each clsAdapter As ClassNetworkInfo In colAdapters
            Assert.Contains(clsAdapter.IpAddress, strAddresses.Split(" "c))
            ' Description is used as the interface name, so the MAC is compared case-insensitively
            ' with the sysfs address.
            Assert.Equal(File.ReadAllText("/sys/class/net/" & clsAdapter.Description & "/address").Trim().ToUpper(), clsAdapter.MacAddress.ToUpper())
            ' Each adapter returned here must have a default route through its gateway. An adapter
            ' without a gateway is covered by the next test.
            Assert.Contains("default via " & clsAdapter.StandardGateway & " dev " & clsAdapter.Description, strRoutes)
            ' The mask is turned into a prefix length so it matches the address/prefix form that
            ' ip prints.
            Assert.Contains(clsAdapter.IpAddress & "/" & MaskBits(clsAdapter.SubnetMask), Shell("ip -4 -o addr show " & clsAdapter.Description))
            Assert.Equal(Shell("hostname"), clsAdapter.NetworkName)
        Next
    End Sub

    <Fact>
    Public Sub AdapterWithoutGatewayIsListed()
        ' Creates a veth pair with an address but no gateway and brings both ends up. ip link add
        ' needs network admin rights.
        Shell("ip link add pgtest0 type veth peer name pgtest1 && ip addr add 10.211.77.1/24 dev pgtest0 && ip link set pgtest1 up && ip link set pgtest0 up")
        Try
            Dim clsAdapter As ClassNetworkInfo = Nothing
            ' The adapter list is polled until pgtest0 shows up, because the new interface may not
            ' be reported at once.
            Assert.True(ServiceRun.WaitFor(Function()
                                               clsAdapter = ClassNetwork.GetNetworkInfo().Cast(Of ClassNetworkInfo)().FirstOrDefault(Function(a) a.Description = "pgtest0")
                                               Return clsAdapter IsNot Nothing
                                           End Function, 10))
            Assert.Equal("10.211.77.1", clsAdapter.IpAddress)
            Assert.Equal("", clsAdapter.StandardGateway)
        Finally
            ' Runs even when an assertion fails. Deleting one end of a veth pair also removes its
            ' peer.
            Shell("ip link del pgtest0")
        End Try
    End Sub

    Private Shared Function MaskBits(ByVal strMask As String) As Integer
        Dim iBits As Integer = 0
        For Each strPart As String In strMask.Split("."c)
            iBits += Convert.ToString(CInt(strPart), 2).Replace("0", "").Length
        Next
        Return iBits
    End Function

End Class
