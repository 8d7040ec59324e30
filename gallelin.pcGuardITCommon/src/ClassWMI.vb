Imports System.Management

''' <summary>
''' Reads this machine through WMI: the computer (first flag), the operating system (second flag)
''' and the logical disks (third flag). The mail sets the fourth flag as well; nothing more is
''' read for it.
''' </summary>
Public Class ClassWMI
    ''' <summary>
    ''' Each of these stays "" when its flag is off or WMI returns no instance.
    ''' </summary>
    Public ComputerName As String = ""
    Public ComputerDescription As String = ""
    Public OsName As String = ""
    Public OsVersion As String = ""
    Public OsServicePack As String = ""
    Public TotalPhysicalMemory As String = ""
    Public SystemType As String = ""
    ''' <summary>ClassDrivesEntry items keyed by DriveID.</summary>
    Public DriveInformation As New Collection

    Public Sub New(ByVal bComputerInfo As Boolean, ByVal bOsInfo As Boolean, ByVal bDriveInfo As Boolean, ByVal bAllInfo As Boolean)
        If bComputerInfo Then
            ' Every instance overwrites the same fields, so if several come back, the last one's
            ' values remain.
            For Each objComputer As ManagementObject In New ManagementClass("Win32_ComputerSystem").GetInstances
                ComputerName = CStr(objComputer.Item("Name"))
                TotalPhysicalMemory = CStr(objComputer.Item("TotalPhysicalMemory"))
                SystemType = CStr(objComputer.Item("SystemType"))
            Next
        End If
        If bOsInfo Then
            For Each objOs As ManagementObject In New ManagementClass("Win32_OperatingSystem").GetInstances
                OsName = CStr(objOs.Item("Caption"))
                OsVersion = CStr(objOs.Item("Version"))
                OsServicePack = CStr(objOs.Item("CSDVersion"))
                ' The description is read from the operating system, so it is filled only when
                ' bOsInfo is set.
                ComputerDescription = CStr(objOs.Item("Description"))
            Next
        End If
        If bDriveInfo Then
            ' Each logical disk becomes a new entry marked present. WMI values are kept as text,
            ' e.g. Size and FreeSpace as byte counts in string form, and DriveType as the numeric
            ' code.
            For Each objDisk As ManagementObject In New ManagementClass("Win32_LogicalDisk").GetInstances
                Dim clsDrive As New ClassDrivesEntry
                clsDrive.DriveID = CStr(objDisk.Item("DeviceID"))
                clsDrive.DriveDescription = CStr(objDisk.Item("Description"))
                clsDrive.DriveType = CStr(objDisk.Item("DriveType"))
                clsDrive.DriveProviderName = CStr(objDisk.Item("ProviderName"))
                clsDrive.DriveSize = CStr(objDisk.Item("Size"))
                clsDrive.DriveFreeSpace = CStr(objDisk.Item("FreeSpace"))
                clsDrive.DrivePresent = True
                ' Collection.Add throws on a key that is already present. The catch keeps the
                ' first entry with that DeviceID and goes on with the next disk.
                Try
                    DriveInformation.Add(clsDrive, clsDrive.DriveID)
                Catch ex As Exception
                End Try
            Next
        End If
    End Sub
End Class
