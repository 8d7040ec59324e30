' Shared helpers for a desktop program's settings. Drive, service and file selection lists are
' saved to and loaded from XML files in the program's startup folder, and each file's matching
' .xsd is read into a fresh DataSet first, so Tables(0) exists with the expected columns before
' any rows are added or read. The load methods merge the saved Checked flags into the caller's
' Collection, whose entries are keyed by drive ID or service name. Most I/O failures are caught
' and ignored. Other helpers fetch a file's small shell icon, format byte counts and dates, and
' create marker files that flag a configuration change.
Option Explicit On 
Imports System.Management
Imports System.IO
Public Class ClassCommon
    ''' <summary>
    ''' Flag values passed to SHGetFileInfo; GetFileIcon combines SHGFI_ICON with SHGFI_SMALLICON to
    ''' get a small icon handle back in hIcon.
    ''' </summary>
    Const SHGFI_ICON = &H100
    Const SHGFI_SMALLICON = &H1
    Const SHGFI_LARGEICON = &H0

    ''' <summary>
    ''' Field order and the fixed 260 and 80 character string sizes give the layout SHGetFileInfo
    ''' expects, so the Marshal.SizeOf result passed as cbFileInfo is correct.
    ''' </summary>
    Private Structure SHFILEINFO
        Dim hIcon As IntPtr
        Dim iIcon As Integer
        Dim dwAttributes As Integer
        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValTStr, _
             SizeConst:=260)> Public szDisplayName As String

        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValTStr, _
             SizeConst:=80)> Public szTypeName As String
    End Structure
    ''' <summary>
    ''' Auto lets the runtime choose the ANSI or Unicode entry point, matching how the ByValTStr
    ''' strings in SHFILEINFO are marshalled.
    ''' </summary>
    Private Declare Auto Function SHGetFileInfo Lib "shell32.dll" ( _
      ByVal pszPath As String, _
      ByVal dwFileAttributes As Integer, _
      ByRef psfi As SHFILEINFO, _
      ByVal cbFileInfo As Integer, _
      ByVal uFlags As Integer) As IntPtr
    Private nIndex As Object
    Public Sub New()
        nIndex = 0
    End Sub
    Public Shared Function GetFileIcon(ByVal _strFileName As String) As Icon
        Dim nRet As IntPtr
        Dim iconReturned As System.Drawing.Icon
        Dim shfi As New SHFILEINFO
        ' The buffers are filled with nulls to their declared lengths before the call.
        shfi.szDisplayName = New String(Chr(0), 260)
        shfi.szTypeName = New String(Chr(0), 80)
        ' The returned IntPtr is not checked; the result is read only from shfi.hIcon.
        nRet = SHGetFileInfo(_strFileName, 0, shfi, _
             System.Runtime.InteropServices.Marshal.SizeOf(shfi), _
             SHGFI_SMALLICON Or SHGFI_ICON)
        iconReturned = System.Drawing.Icon.FromHandle(shfi.hIcon)
        Return iconReturned
    End Function
    '--------------------------------------------------------------------------------
    Public Shared Function ConvertValueToHumanReadable(ByVal _strValue As String) As String
        Dim lngValue As Long = 0
        Dim nLoopCount As Integer = 0
        Dim strType As String = ""

        Try

            ' Text that is not a number makes CLng throw; the catch leaves lngValue at 0 and the
            ' unit empty, so the result is "0 ".
            lngValue = CLng(_strValue)
            Do Until lngValue <= 1023
                lngValue = CLng(lngValue / 1024)
                nLoopCount += 1
            Loop
            ' Five or more divisions match no case, so the number is returned with no unit.
            ' Negative input skips the loop and is labelled Bytes.
            Select Case nLoopCount
                Case 0
                    strType = "Bytes"
                Case 1
                    strType = "KB"
                Case 2
                    strType = "MB"
                Case 3
                    strType = "GB"
                Case 4
                    strType = "TB"
            End Select
        Catch ex As Exception

        End Try

        Return CStr(lngValue) & " " & strType
    End Function
    '--------------------------------------------------------------------------------
    Public Shared Sub SaveDriveEntries(ByRef _ColDrives As Collection)
        Dim rowAdapter As DataRow
        Dim DriveEntries As DataSet
        Dim DriveEntry As New ClassDrivesEntry
        DriveEntries = New DataSet
        DriveEntries.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.DriveConfiguration.xsd")
        For Each DriveEntry In _ColDrives
            ' Only drives that are checked or marked present are written. An entry loaded from the
            ' file with DrivePresent False is dropped on the next save once it is unchecked.
            If DriveEntry.Checked Or DriveEntry.DrivePresent = True Then
                rowAdapter = DriveEntries.Tables(0).NewRow
                rowAdapter.Item("DriveID") = DriveEntry.DriveID
                rowAdapter.Item("DriveDescription") = DriveEntry.DriveDescription
                rowAdapter.Item("DriveType") = DriveEntry.DriveType
                rowAdapter.Item("DriveProviderName") = DriveEntry.DriveProviderName
                rowAdapter.Item("DriveSize") = DriveEntry.DriveSize
                rowAdapter.Item("DriveFreeSpace") = DriveEntry.DriveFreeSpace
                rowAdapter.Item("Checked") = DriveEntry.Checked
                DriveEntries.Tables(0).Rows.Add(rowAdapter)
            End If
        Next
        Try
            DriveEntries.WriteXml(Application.StartupPath & "\pcGuardIT.DriveConfiguration.xml")
        Catch ex As Exception

        End Try

    End Sub
    '--------------------------------------------------------------------------------
    Public Shared Sub LoadDriveEntries(ByRef _colDrives As Collection, Optional ByVal bAddNewEntriesfromConfigFile As Boolean = False)
        Dim DriveEntries As DataSet
        Dim DriveEntry As ClassDrivesEntry
        Dim x As Integer = 0
        DriveEntries = New DataSet

        Try
            DriveEntries.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.DriveConfiguration.xsd")
            Try
                ' If the XML is missing or unreadable, the error is ignored and the schema-only
                ' table has zero rows, so the loop does nothing.
                DriveEntries.ReadXml(Application.StartupPath & "\pcGuardIT.DriveConfiguration.xml")
            Catch ex As Exception

            End Try

            For x = 0 To DriveEntries.Tables(0).Rows.Count - 1
                DriveEntry = New ClassDrivesEntry
                DriveEntry.DriveID = CStr(DriveEntries.Tables(0).Rows(x).Item("DriveID"))
                DriveEntry.Checked = CBool(DriveEntries.Tables(0).Rows(x).Item("Checked"))
                Try
                    ' The late-bound lookup throws when the Collection has no item with this key;
                    ' that exception is the signal to treat the row as a drive that is not
                    ' currently detected.
                    _colDrives(DriveEntry.DriveID).checked = DriveEntry.Checked
                Catch ex As Exception
                    If bAddNewEntriesfromConfigFile = True Then
                        Try
                            DriveEntry.DriveID = CStr(DriveEntries.Tables(0).Rows(x).Item("DriveID"))
                            DriveEntry.DriveDescription = CStr(DriveEntries.Tables(0).Rows(x).Item("DriveDescription"))
                            DriveEntry.DriveType = CStr(DriveEntries.Tables(0).Rows(x).Item("DriveType"))
                            DriveEntry.DriveProviderName = CStr(DriveEntries.Tables(0).Rows(x).Item("DriveProviderName"))
                            DriveEntry.DriveSize = CStr(DriveEntries.Tables(0).Rows(x).Item("DriveSize"))
                            DriveEntry.DriveFreeSpace = CStr(DriveEntries.Tables(0).Rows(x).Item("DriveFreeSpace"))
                            DriveEntry.Checked = CBool(DriveEntries.Tables(0).Rows(x).Item("Checked"))
                            DriveEntry.DrivePresent = False
                            ' Adding under an existing key throws and is ignored, so a key appears
                            ' once in the Collection.
                            _colDrives.Add(DriveEntry, DriveEntry.DriveID)
                        Catch ex2 As Exception

                        End Try
                    End If
                End Try
            Next
            DriveEntries.Dispose()

        Catch ex As Exception

        End Try

    End Sub
    '--------------------------------------------------------------------------------
    Public Shared Sub SaveServiceEntries(ByRef _ColServices As Collection)
        Dim rowAdapter As DataRow
        Dim ServiceEntries As DataSet
        Dim ServiceEntry As New ClassServicesEntry
        ServiceEntries = New DataSet
        ServiceEntries.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.ServiceConfiguration.xsd")
        For Each ServiceEntry In _ColServices
            ' As with drives, only checked or present services are persisted, and only their name
            ' and Checked flag are stored.
            If ServiceEntry.Checked Or ServiceEntry.ServicePresent = True Then
                rowAdapter = ServiceEntries.Tables(0).NewRow
                rowAdapter.Item("ServiceName") = ServiceEntry.ServiceName
                rowAdapter.Item("Checked") = ServiceEntry.Checked
                ServiceEntries.Tables(0).Rows.Add(rowAdapter)
            End If
        Next
        Try
            ServiceEntries.WriteXml(Application.StartupPath & "\pcGuardIT.ServiceConfiguration.xml")
        Catch ex As Exception

        End Try

    End Sub
    '--------------------------------------------------------------------------------
    Public Shared Sub LoadServiceEntries(ByRef _ColServices As Collection, Optional ByVal bAddNewEntriesfromConfigFile As Boolean = False)
        Dim ServiceEntries As DataSet
        Dim ServiceEntry As ClassServicesEntry
        Dim x As Integer = 0
        ServiceEntries = New DataSet

        Try
            ServiceEntries.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.ServiceConfiguration.xsd")
            Try
                ServiceEntries.ReadXml(Application.StartupPath & "\pcGuardIT.ServiceConfiguration.xml")
            Catch ex As Exception

            End Try

            For x = 0 To ServiceEntries.Tables(0).Rows.Count - 1
                ServiceEntry = New ClassServicesEntry
                ServiceEntry.ServiceName = CStr(ServiceEntries.Tables(0).Rows(x).Item("ServiceName"))
                ServiceEntry.Checked = CBool(ServiceEntries.Tables(0).Rows(x).Item("Checked"))
                Try
                    ' A failed lookup by ServiceName sends control to the catch, where the row may
                    ' be added as a new entry.
                    _ColServices(ServiceEntry.ServiceName).checked = ServiceEntry.Checked
                Catch ex As Exception
                    If bAddNewEntriesfromConfigFile = True Then
                        Try
                            ServiceEntry.ServiceName = CStr(ServiceEntries.Tables(0).Rows(x).Item("ServiceName"))
                            ServiceEntry.Checked = CBool(ServiceEntries.Tables(0).Rows(x).Item("Checked"))
                            ServiceEntry.ServicePresent = False
                            _ColServices.Add(ServiceEntry, ServiceEntry.ServiceName)
                        Catch ex2 As Exception

                        End Try
                    End If
                End Try
            Next
            ServiceEntries.Dispose()

        Catch ex As Exception

        End Try

    End Sub
    '--------------------------------------------------------------------------------
    Public Shared Sub SaveFileEntries(ByRef _ColFiles As Collection)
        Dim rowAdapter As DataRow
        Dim FileEntries As DataSet
        Dim FileEntry As New ClassFilesEntry
        FileEntries = New DataSet
        FileEntries.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.FileConfiguration.xsd")
        For Each FileEntry In _ColFiles
            rowAdapter = FileEntries.Tables(0).NewRow
            rowAdapter.Item("FilePathAndName") = FileEntry.FilePathAndName
            rowAdapter.Item("Checked") = FileEntry.Checked
            rowAdapter.Item("Activity") = FileEntry.Activity
            FileEntries.Tables(0).Rows.Add(rowAdapter)

        Next
        Try
            FileEntries.WriteXml(Application.StartupPath & "\pcGuardIT.FileConfiguration.xml")
        Catch ex As Exception

        End Try

    End Sub
    '--------------------------------------------------------------------------------
    Public Shared Sub LoadFileEntries(ByRef _colFiles As Collection)
        Dim FileEntries As DataSet
        Dim FileEntry As ClassFilesEntry
        Dim x As Integer = 0
        _colFiles = New Collection
        FileEntries = New DataSet

        Try
            FileEntries.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.FileConfiguration.xsd")
            Try
                FileEntries.ReadXml(Application.StartupPath & "\pcGuardIT.FileConfiguration.xml")
            Catch ex As Exception

            End Try

            For x = 0 To FileEntries.Tables(0).Rows.Count - 1
                FileEntry = New ClassFilesEntry

                FileEntry.FilePathAndName = CStr(FileEntries.Tables(0).Rows(x).Item("FilePathAndName"))
                ' A row whose Checked value cannot be converted throws to the outer catch, which
                ' ends the loop with only the earlier rows loaded.
                FileEntry.Checked = CBool(FileEntries.Tables(0).Rows(x).Item("Checked"))
                Try
                    ' Activity may be empty; CStr on DBNull throws and the entry keeps its default
                    ' Activity.
                    FileEntry.Activity = CStr(FileEntries.Tables(0).Rows(x).Item("Activity"))
                Catch ex As Exception

                End Try
                Try
                    ' Entries are added without a key, so duplicate paths are kept and items can
                    ' be reached only by position or enumeration.
                    _colFiles.Add(FileEntry)
                Catch ex As Exception

                End Try

            Next
            FileEntries.Dispose()

        Catch ex As Exception

        End Try


    End Sub
    '--------------------------------------------------------------------------------
    Public Function ConvertDateStringToInternalFormat(ByVal strDate As String) As String
        Dim strConverted As String = ""
        Try
            If Trim(strDate) <> "" Then
                strConverted = Format(CDate(strDate), "yyyyMMddHHmmss")
            End If
        Catch ex As Exception
        End Try
        Return strConverted
    End Function

    '--------------------------------------------------------------------------------
    ' some change done in config wihtout the app so often we 
    ' need to monitor wether the service should be restartet and re-read the config
    '--------------------------------------------------------------------------------
    Public Shared Sub CreateConfigChangedLogfile(Optional ByVal bEnterpriseService As Boolean = False)
        Try
            ' OpenOrCreate keeps an existing file, so writing byte 13 at position 0 replaces only
            ' the first byte. If the Temp folder does not exist the error is ignored and no marker
            ' is written.
            Dim f1 As New System.IO.FileStream(Application.StartupPath & "\Temp\pcGuardIT.ConfigurationChanged.tmp", FileMode.OpenOrCreate)
            f1.WriteByte(13)
            f1.Close()
        Catch ex As Exception

        End Try

        If bEnterpriseService = True Then
            Try
                Dim f1 As New System.IO.FileStream(Application.StartupPath & "\Temp\pcGuardIT.EntConfigurationChanged.tmp", FileMode.OpenOrCreate)
                f1.WriteByte(13)
                f1.Close()
            Catch ex As Exception

            End Try

        End If

    End Sub
    '-------------------------------------------------------------------
    ' iterates each control and its controls
    '--------------------------------------------------------------------------------
    Public Shared Sub SUB_XPStyleControls(ByRef obj As Object, Optional ByVal Level As Integer = 0)
        Level = 1
        Dim objChild As Object
        Try

            ' Children are reached through the late-bound controls property. An object without
            ' that property throws, and the empty catch ends the walk for that branch.
            For Each objChild In obj.controls
                SUB_XPStyleControls(objChild, Level)
            Next
        Catch ex As Exception

        End Try

    End Sub

End Class
