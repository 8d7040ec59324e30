Imports System.IO

''' <summary>Finds the build's output folder and runs its programs as their users do.</summary>
Public Module Product

    Public ReadOnly Property Folder As String
        Get
            Dim strDir As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(strDir, "pcGuardIT.slnx"))
                strDir = Path.GetDirectoryName(strDir.TrimEnd(Path.DirectorySeparatorChar))
            Loop
            Return Path.Combine(strDir, "bin")
        End Get
    End Property

    Public Function NewTempFolder() As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "pcGuardIT.Tests." & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Return strDir
    End Function

    ''' <summary>Runs a program of the output folder under Mono with the given event log folder; returns its output.</summary>
    Public Function Run(ByVal strExe As String, ByVal strEventLogFolder As String, ByVal ParamArray strArgs() As String) As String
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(Folder, strExe) & """ " & String.Join(" ", strArgs))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.WorkingDirectory = Folder
        psi.EnvironmentVariables("MONO_EVENTLOG_TYPE") = "local:" & strEventLogFolder
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(psi)
            Dim strOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return strOut
        End Using
    End Function

End Module
