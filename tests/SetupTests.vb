Imports System.IO
Imports Xunit

''' <summary>The installer custom action run by the installer host, and the tray component.</summary>
Public Class SetupTests

    ''' <summary>
    ''' Starts the installer host under mono and quotes each argument so that a path with spaces
    ''' stays one argument. The event log goes into the run's log folder, where the service entries
    ''' are read back. The test fails unless the host exits with code 0 within 60 seconds.
    ''' </summary>
    Private Shared Sub Host(ByVal run As ServiceRun, ByVal ParamArray astrArgs() As String)
        Dim psi As New ProcessStartInfo("mono", "InstallerHost.exe " & String.Join(" ", astrArgs.Select(Function(a) """" & a & """")))
        psi.UseShellExecute = False
        psi.WorkingDirectory = run.AppFolder
        psi.EnvironmentVariables("MONO_EVENTLOG_TYPE") = "local:" & run.LogFolder
        ' MONO_IOMAP=all lets mono resolve paths that differ only in case or use backslashes on
        ' this file system.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(psi)
            Assert.True(p.WaitForExit(60000))
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub InstallRunsArgsAndStartsTheServiceUninstallStopsIt()
        Using run As New ServiceRun
            run.WriteProperties(ServiceRun.QuietProperties())
            ' The /Args command creates a marker file, so its existence proves the custom action
            ' ran the command before the service start is checked.
            Host(run, "/Args=touch " & run.AppFile("args-ran"), "gallelinpcGuardITSetupLibrary.dll")
            Assert.True(File.Exists(run.AppFile("args-ran")))
            Assert.True(run.WaitForServiceEntry("pcGuardIT service started."))

            ' The lock file holds the service's process id. It is read before uninstalling,
            ' because the id is needed later to check that the process has exited.
            Dim intPid As Integer = CInt(File.ReadAllText(run.AppFile("pcGuardIT.lock")).Trim())
            Host(run, "/u", "gallelinpcGuardITSetupLibrary.dll")
            ' Only the newest service entry is checked, so the stop message must be the last entry
            ' written.
            Assert.Contains("pcGuardIT service stopped.", run.ServiceEntries().Last())
            ' The process counts as gone once its /proc directory disappears, which is polled
            ' here.
            Assert.True(ServiceRun.WaitFor(Function() Not Directory.Exists("/proc/" & intPid), 10))
        End Using
    End Sub

    <Fact>
    Public Sub StatusFormShowsTheStepReached()
        Using frm As New gallelin.pcGuardITSetupLibrary.FormServiceSetupStatus
            ' The test checks both the public property and the private progress bar behind it, so
            ' a value kept only in the property would fail.
            frm.ProgressMax = 5
            frm.ProgressValue = 2
            Assert.Equal(2, frm.ProgressValue)
            Assert.Equal(2, CType(Member(frm, "ProgressBarSetupStatus"), System.Windows.Forms.ProgressBar).Value)
        End Using
    End Sub

    <Fact>
    Public Sub TrayComponentShowsItsIcon()
        Using tray As New gallelin.pcGuardITSystemTray.ComponentSystemTrayLibrary
            ' The field is fetched by its name as a string, so renaming the designer field breaks
            ' this test without a compile error.
            Dim icon As System.Windows.Forms.NotifyIcon = CType(Member(tray, "NotifyIconServiceStatus"), System.Windows.Forms.NotifyIcon)
            Assert.True(icon.Visible)
            Assert.Equal("pgGuardIT", icon.Text)
            Assert.Equal(16, icon.Icon.Width)
            Assert.NotNull(CType(Member(tray, "NotificationWindowSystemTray"), VbPowerPack.NotificationWindow).CornerImage)
        End Using
    End Sub

End Class
