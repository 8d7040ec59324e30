' Stand-in for the Windows service manager's ServiceController, which throws
' NotImplementedException under Mono. It starts a service in mono-service and stops it through
' mono-service's lock file. The service named N is the executable "<N>Service.exe" (any letter
' case) beside this assembly, started from the mono-service.exe linked there, so that its
' Application.StartupPath is that folder; the lock file is "<N>.lock" in the same folder.
Imports System.IO

Namespace System.ServiceProcess

    Public Class ServiceController
        Public ServiceName As String = ""

        Private ReadOnly Property Folder() As String
            Get
                Return Path.GetDirectoryName(GetType(ServiceController).Assembly.Location)
            End Get
        End Property

        Private ReadOnly Property LockFile() As String
            Get
                Return Path.Combine(Folder, ServiceName & ".lock")
            End Get
        End Property

        ''' <summary>Asks for the start and returns; a missing executable throws.</summary>
        Public Sub Start()
            Dim strExe As String = Directory.GetFiles(Folder, "*.exe").First(Function(f) String.Equals(Path.GetFileName(f), ServiceName & "Service.exe", StringComparison.OrdinalIgnoreCase))
            Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(Folder, "mono-service.exe") & """ -l:""" & LockFile & """ """ & strExe & """")
            psi.UseShellExecute = False
            psi.WorkingDirectory = Folder
            Process.Start(psi)
        End Sub

        ''' <summary>Ends the service as the service manager does (OnStop); a service that is not running throws.</summary>
        Public Sub [Stop]()
            Dim intPid As Integer = CInt(File.ReadAllText(LockFile).Trim())
            Using kill As Process = Process.Start(New ProcessStartInfo("kill", CStr(intPid)) With {.UseShellExecute = False})
                kill.WaitForExit()
                If kill.ExitCode <> 0 Then Throw New InvalidOperationException("Service " & ServiceName & " is not running.")
            End Using
            Try
                Process.GetProcessById(intPid).WaitForExit(20000)
            Catch ex As ArgumentException
            End Try
        End Sub
    End Class

End Namespace
