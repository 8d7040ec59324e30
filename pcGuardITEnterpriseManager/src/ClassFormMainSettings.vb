Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Keeps the main window's bounds in its normal state, and restores them at the next start from
''' pcGuardITEnterpriseManager.Window.xml beside the exe.
''' </summary>
Public Class ClassFormMainSettings
    Private _rectBounds As Rectangle = Rectangle.Empty
    Private ReadOnly _strSettingsFile As String = Application.StartupPath & "\pcGuardITEnterpriseManager.Window.xml"

    Public Sub LoadFormMainSettings(ByVal frmMain As Form)
        Try
            Using fs As New FileStream(_strSettingsFile, FileMode.Open, FileAccess.Read)
                frmMain.Bounds = CType(New XmlSerializer(GetType(Rectangle)).Deserialize(fs), Rectangle)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Minimized and maximized bounds are not kept.</summary>
    Public Sub RememberWindowsSize(ByVal frmMain As Form)
        If frmMain.WindowState = FormWindowState.Normal Then
            _rectBounds = frmMain.Bounds
        End If
    End Sub

    Public Sub SaveFormMainSettings(ByVal frmMain As Form)
        If _rectBounds.IsEmpty Then Exit Sub
        Try
            Using fs As New FileStream(_strSettingsFile, FileMode.Create)
                Call New XmlSerializer(GetType(Rectangle)).Serialize(fs, _rectBounds)
            End Using
        Catch ex As Exception
        End Try
    End Sub
End Class
