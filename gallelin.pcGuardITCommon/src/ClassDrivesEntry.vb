''' <summary>
''' One drive of the Drive Checker. DriveType holds "0" to "6" in the numbering of
''' Win32_LogicalDisk.DriveType.
''' </summary>
<Serializable()> Public Class ClassDrivesEntry
    Public DriveID As String = ""
    Public DriveDescription As String = ""
    Public DriveType As String = "0"
    Public DriveProviderName As String = ""
    Public DriveSize As String = ""
    Public DriveFreeSpace As String = ""
    Public Checked As Boolean = False
    Public DrivePresent As Boolean = False
End Class
