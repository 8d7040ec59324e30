Imports System.IO
Imports System.Windows.Forms
Imports pcGuardITEnterpriseManager

''' <summary>
''' The Enterprise Manager started in the test process as a user without a key starts it: every
''' licence dialog it opens is cancelled. Application.StartupPath is the runner's folder.
''' </summary>
Public Class ManagerRun
    Implements IDisposable

    ''' <summary>
    ''' Counts the licence dialogs cancelled so far, across every Show and WhileCancelling call on
    ''' this instance. Tests compare it after each step.
    ''' </summary>
    Public LicenseDialogs As Integer = 0
    ''' <summary>
    ''' Main forms opened by Show, which Dispose closes.
    ''' </summary>
    Private ReadOnly _lstOpened As New List(Of Form)

    ''' <summary>
    ''' Resolves against the test assembly's base directory, where the plug-in DLLs are passed from.
    ''' </summary>
    Public Shared Function BinFile(ByVal strName As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strName)
    End Function

    ''' <summary>
    ''' Files the manager reads and writes are resolved against Application.StartupPath, which need
    ''' not be the base directory.
    ''' </summary>
    Public Shared Function StartupFile(ByVal strName As String) As String
        Return Path.Combine(Application.StartupPath, strName)
    End Function

    ''' <summary>
    ''' Each argument is a three-item array holding location, type name and then type. Values are
    ''' concatenated without XML escaping, so they must hold no markup characters.
    ''' </summary>
    Public Sub WritePlugInList(ByVal ParamArray astrPlugIns()() As String)
        Dim strXml As String = "<PlugIns>"
        For Each astrPlugIn() As String In astrPlugIns
            strXml &= "<PlugIn><Location>" & astrPlugIn(0) & "</Location><Name>" & astrPlugIn(1) & "</Name><Type>" & astrPlugIn(2) & "</Type></PlugIn>"
        Next
        File.WriteAllText(StartupFile("pcGuardITEnterpriseManager.xml"), strXml & "</PlugIns>")
    End Sub

    Public Function Show() As FormMain
        ' The timer starts before the form is built, so dialogs opened modally while the form
        ' loads are cancelled on its ticks. A modal dialog's message loop still delivers Timer
        ' ticks.
        Dim timer As New Timer
        timer.Interval = 100
        AddHandler timer.Tick, AddressOf CancelLicenseDialogs
        timer.Start()
        Dim frm As New FormMain
        frm.Show()
        ' Once Show returns, later dialogs are left open unless the action runs through
        ' WhileCancelling.
        timer.Stop()
        _lstOpened.Add(frm)
        Return frm
    End Function

    ''' <summary>Runs an action that may open licence dialogs, cancelling them.</summary>
    Public Sub WhileCancelling(ByVal action As Action)
        Dim timer As New Timer
        timer.Interval = 100
        AddHandler timer.Tick, AddressOf CancelLicenseDialogs
        timer.Start()
        action()
        timer.Stop()
    End Sub

    Private Sub CancelLicenseDialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' ToList copies the open forms first, because setting DialogResult closes a modal form and
        ' would change OpenForms during the loop.
        For Each frmLicense As FormLicense In Application.OpenForms.OfType(Of FormLicense)().ToList()
            LicenseDialogs += 1
            frmLicense.DialogResult = DialogResult.Cancel
        Next
    End Sub

    ''' <summary>The loaded module of a type, from the manager's panel.</summary>
    Public Shared Function PlugIn(Of T As Control)(ByVal frm As FormMain) As T
        ' Single fails the test unless exactly one control of type T sits in the panel.
        Return CType(Member(frm, "PanelContainer"), Control).Controls.OfType(Of T)().Single()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In _lstOpened
            If Not frm.IsDisposed Then frm.Close()
        Next
        ' Deletes each file the manager or its plug-ins may write, so the next test starts without
        ' them. File.Delete does nothing for a file that does not exist.
        For Each strFile As String In {"pcGuardITEnterpriseManager.xml", "pcGuardITEnterpriseManager.Window.xml", "pcGuardIT.License.xml",
                                       "pcGuardIT.DriveConfiguration.xml", "pcGuardIT.FileConfiguration.xml", "Temp/pcGuardIT.ConfigurationChanged.tmp"}
            File.Delete(StartupFile(strFile))
        Next
    End Sub

End Class
