''' <summary>
''' Runs as a custom installer action that starts or stops the pcGuardIT service around setup.
''' Install optionally shells the command line passed in the "Args" context parameter, then asks the
''' service to start. Uninstall asks the service to stop and kills any running
''' pcGuardITEnterpriseManager and pcGuardITSystemTray processes. Both paths set the status form's
''' range before showing it, report each step with AddStatusText plus one ProgressValue increment,
''' then hide and dispose the form. The ServiceController exists only after the constructor has run
''' InitializeComponent.
''' </summary>
<System.ComponentModel.RunInstaller(True)> Public Class ClassSetupHelper
    Inherits System.Configuration.Install.Installer
    Friend WithEvents ServiceControllerPcGuardIT As System.ServiceProcess.ServiceController

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.ServiceControllerPcGuardIT = New System.ServiceProcess.ServiceController
        ' 
        'ServiceControllerPcGuardIT
        ' 
        Me.ServiceControllerPcGuardIT.ServiceName = "pcGuardIT"
    End Sub


    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        Dim _strSetupCommandLine As String
        Dim _objFormSetupStatus As FormServiceSetupStatus

        ' A missing "Args" key yields Nothing, which VB string comparison treats as "", so Shell
        ' is then skipped.
        _strSetupCommandLine = Me.Context.Parameters("Args")
        _objFormSetupStatus = New FormServiceSetupStatus()

        _objFormSetupStatus.ProgressMin = 0
        ' Five steps are counted only when Args is non-empty; otherwise the bar stops at 4 of 5.
        _objFormSetupStatus.ProgressMax = 5
        _objFormSetupStatus.ProgressValue = 0
        _objFormSetupStatus.Show()

        _objFormSetupStatus.AddStatusText("Getting data from pcGuardIT installer.")
        _objFormSetupStatus.ProgressValue += 1
        If _strSetupCommandLine <> "" Then
            _objFormSetupStatus.AddStatusText("Try to start pcGuardIT System Tray application.")
            _objFormSetupStatus.ProgressValue += 1
            ' Shell returns without waiting for the launched program.
            Shell(_strSetupCommandLine)
        End If
        _objFormSetupStatus.AddStatusText("Try to start pcGuardIT Service.")
        _objFormSetupStatus.ProgressValue += 1
        ' Start only requests the start and does not wait for the Running state. An exception here
        ' closes the status form and reaches the installer.
        Try
            Me.ServiceControllerPcGuardIT.Start()
        Catch
            _objFormSetupStatus.Dispose()
            Throw
        End Try
        _objFormSetupStatus.AddStatusText("pcGuardIT should be started now.")
        _objFormSetupStatus.ProgressValue += 1
        _objFormSetupStatus.AddStatusText("Resuming pcGuardIT Setup.")
        _objFormSetupStatus.ProgressValue += 1
        _objFormSetupStatus.Hide()
        _objFormSetupStatus.Dispose()

    End Sub

    Public Overrides Sub Uninstall(ByVal savedState As System.Collections.IDictionary)
        Dim _objFormSetupStatus As New FormServiceSetupStatus()
        ' The same loop variable serves both process loops below.
        Dim _objProcess As Process
        _objFormSetupStatus.ProgressMin = 0
        ' Five fixed steps plus one per killed process, so 7 is reached when exactly two processes
        ' are ended.
        _objFormSetupStatus.ProgressMax = 7
        _objFormSetupStatus.ProgressValue = 0
        _objFormSetupStatus.Show()

        _objFormSetupStatus.AddStatusText("Getting data from pcGuardIT installer.")
        _objFormSetupStatus.ProgressValue += 1
        _objFormSetupStatus.AddStatusText("Try to stop pcGuardIT service.")
        _objFormSetupStatus.ProgressValue += 1
        Try
            ' A failed stop is only logged, unlike Install, so uninstall goes on to end the
            ' processes.
            Me.ServiceControllerPcGuardIT.Stop()
        Catch
            _objFormSetupStatus.AddStatusText("Error while trying to stop the service pcGuardIT.")
        End Try
        _objFormSetupStatus.AddStatusText("Try to get pcGuardIT Enterprise Manager process informations.")
        _objFormSetupStatus.ProgressValue += 1
        Try
            ' GetProcessesByName takes the name without ".exe" and returns an empty array when
            ' nothing matches, which skips the loop.
            Dim _objProcessCollection As Process() = System.Diagnostics.Process.GetProcessesByName("pcGuardITEnterpriseManager")
            For Each _objProcess In _objProcessCollection
                _objFormSetupStatus.AddStatusText("Try to terminate pcGuardIT Enterprise Manager process.")
                _objFormSetupStatus.ProgressValue += 1
                ' If one Kill throws, control jumps to the Catch, and any later processes in this
                ' collection are left running.
                _objProcess.Kill()
            Next
        Catch
            _objFormSetupStatus.AddStatusText("Error while trying to terminate running pcGuardIT Enterprise Manager.")
        End Try
        _objFormSetupStatus.AddStatusText("Try to get pcGuardIT System Tray process informations.")
        _objFormSetupStatus.ProgressValue += 1
        Try

            Dim _objProcessCollection As Process() = System.Diagnostics.Process.GetProcessesByName("pcGuardITSystemTray")
            For Each _objProcess In _objProcessCollection
                _objFormSetupStatus.AddStatusText("Try to terminate pcGuardIT System Tray process.")
                _objFormSetupStatus.ProgressValue += 1
                _objProcess.Kill()
            Next
        Catch
            _objFormSetupStatus.AddStatusText("Error while terminating running pcGuardIT SystemTray.")
        End Try
        _objFormSetupStatus.AddStatusText("Resuming pcGuardIT Setup.")
        _objFormSetupStatus.ProgressValue += 1
        _objFormSetupStatus.Hide()
        _objFormSetupStatus.Dispose()

    End Sub

End Class
