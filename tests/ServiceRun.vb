Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Xml.Serialization
Imports gallelin.pcGuardITCommon

''' <summary>
''' The pcGuardIT service started as the README starts it: a copy of the output folder, with
''' mono-service linked beside the exe, a local-file event log and MONO_IOMAP=all.
''' </summary>
Public Class ServiceRun
    Implements IDisposable

    ''' <summary>
    ''' Separate temp folders for the copied program and for the event log files, both made when the
    ''' object is built and both deleted by Dispose.
    ''' </summary>
    Public ReadOnly AppFolder As String = NewTempFolder()
    Public ReadOnly LogFolder As String = NewTempFolder()
    ''' <summary>
    ''' The mono-service process from Start; Stop sets it back to Nothing, so Dispose can call Stop
    ''' after a test has already stopped the service.
    ''' </summary>
    Private _process As Process

    Public Sub New()
        ' Copies the output tree with its relative paths, but leaves out Temp contents, any
        ' mono-service.exe, the saved properties files and .db files, so each run starts without
        ' settings, database or temp state.
        For Each strFile As String In Directory.GetFiles(Folder, "*", SearchOption.AllDirectories)
            ' Folder comes from Path.Combine and has no trailing separator, so the extra 1 skips
            ' the separator before the relative part.
            Dim strRelative As String = strFile.Substring(Folder.Length + 1)
            ' StartsWith("Temp") matches the Temp folder's files at any depth, and any other path
            ' that merely begins with those letters.
            If strRelative.StartsWith("Temp") OrElse strRelative = "mono-service.exe" OrElse strRelative.StartsWith("pcGuardIT.Properties") OrElse strRelative.EndsWith(".db") Then Continue For
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(AppFolder, strRelative)))
            File.Copy(strFile, Path.Combine(AppFolder, strRelative))
        Next
        ' Temp is made empty again because the service's marker, collected-event and performance
        ' files live there.
        Directory.CreateDirectory(Path.Combine(AppFolder, "Temp"))
        ' A symbolic link to the system's mono-service.exe is put beside the service exe; the path
        ' is single-quoted for sh.
        Shell("ln -s /usr/lib/mono/4.5/mono-service.exe '" & Path.Combine(AppFolder, "mono-service.exe") & "'")
    End Sub

    Public Function AppFile(ByVal strName As String) As String
        ' Tests name files Windows-style, such as Temp\file; turning backslashes into slashes
        ' makes those names valid paths here.
        Return Path.Combine(AppFolder, strName.Replace("\"c, "/"c))
    End Function

    ''' <summary>Writes pcGuardIT.Properties.xml as the options plug-in does.</summary>
    Public Sub WriteProperties(ByVal clsProperties As ClassPcGuardITProperties)
        ' FileMode.Create truncates an existing file, so rewriting shorter settings leaves no old
        ' tail behind.
        Using fs As New FileStream(AppFile("pcGuardIT.Properties.xml"), FileMode.Create)
            Call New XmlSerializer(GetType(ClassPcGuardITProperties)).Serialize(fs, clsProperties)
        End Using
    End Sub

    ''' <summary>Settings that send nothing anywhere; a test switches on what it needs.</summary>
    Public Shared Function QuietProperties() As ClassPcGuardITProperties
        Dim clsProperties As New ClassPcGuardITProperties
        clsProperties.LogTimeToSend = "03:00"
        clsProperties.MailTo = "admin@localhost"
        clsProperties.MailFrom = "pcguardit@localhost"
        clsProperties.MailSmtpServerIP = "127.0.0.1"
        clsProperties.CommSendEmail = False
        ' A new free port for each call, so concurrent runs do not contend for one client server
        ' port.
        clsProperties.ClientServerPort = CStr(FreePort())
        Return clsProperties
    End Function

    Public Shared Function FreePort() As Integer
        ' Port 0 lets the system pick an unused loopback port; the listener is stopped at once so
        ' the caller can bind the port it returns.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim iPort As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return iPort
    End Function

    Public Sub Start()
        ' The lock file lives in AppFolder, so runs in different folders keep separate locks.
        ' Output is not redirected and the process is not awaited; Stop ends it.
        Dim psi As New ProcessStartInfo("mono", "mono-service.exe -l:" & AppFile("service.lock") & " PcGuardITService.exe")
        psi.UseShellExecute = False
        psi.WorkingDirectory = AppFolder
        psi.EnvironmentVariables("MONO_EVENTLOG_TYPE") = "local:" & LogFolder
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        _process = Process.Start(psi)
    End Sub

    ''' <summary>Ends the service as the service manager does (SIGTERM, then OnStop).</summary>
    Public Sub [Stop]()
        If _process Is Nothing Then Return
        ' kill with no signal sends SIGTERM. WaitForExit waits at most 20 s and its result is
        ' ignored, so _process is cleared even if the service is still running.
        Shell("kill " & _process.Id)
        _process.WaitForExit(20000)
        _process = Nothing
    End Sub

    ''' <summary>Writes an event with pgEvent, as a user or another program does.</summary>
    Public Sub WriteEvent(ByVal strLog As String, ByVal strSource As String, ByVal iEventId As Integer, ByVal strMessage As String)
        ' The /M= argument is quoted whole so its spaces survive Run's space join; pgEvent gets
        ' this LogFolder, so its entries land where Entries reads.
        Run("pgEvent.exe", LogFolder, "/L=" & strLog, "/S=" & strSource, "/I=" & iEventId, """/M=" & strMessage & """")
    End Sub

    ''' <summary>The texts of the entries of one log, oldest first.</summary>
    Public Function Entries(ByVal strLog As String) As List(Of String)
        Dim lstEntries As New List(Of String)
        ' Each log is a subfolder of LogFolder holding one numbered .log file per entry; a missing
        ' folder gives an empty list.
        Dim strDir As String = Path.Combine(LogFolder, strLog)
        If Directory.Exists(strDir) Then
            ' Sorted by the number in the name, not by the text, so 10.log follows 9.log instead
            ' of 1.log.
            For Each strFile As String In Directory.GetFiles(strDir, "*.log").OrderBy(Function(f) CInt(Path.GetFileNameWithoutExtension(f)))
                lstEntries.Add(File.ReadAllText(strFile))
            Next
        End If
        Return lstEntries
    End Function

    Public Function ServiceEntries() As List(Of String)
        ' Only Application-log entries whose text has the service's source line, so entries
        ' written by pgEvent or other sources are left out.
        Return Entries("Application").Where(Function(e) e.Contains("Source: pcGuardIT Client Service")).ToList()
    End Function

    ''' <summary>
    ''' The condition is checked before the deadline each round, every 200 ms, so a condition
    ''' already true returns at once. On timeout it returns False instead of throwing, and callers
    ''' assert on the result.
    ''' </summary>
    Public Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal iSeconds As Integer = 20) As Boolean
        Dim dtEnd As DateTime = Now.AddSeconds(iSeconds)
        Do Until condition()
            If Now > dtEnd Then Return False
            Thread.Sleep(200)
        Loop
        Return True
    End Function

    Public Function WaitForServiceEntry(ByVal strText As String, Optional ByVal iSeconds As Integer = 20) As Boolean
        ' Every poll rereads every log file, since a new entry can appear at any time.
        Return WaitFor(Function() ServiceEntries().Any(Function(e) e.Contains(strText)), iSeconds)
    End Function

    Private _server As Process

    ''' <summary>Starts the enterprise server of this folder on a free port, with a new database made from the shipped schema.</summary>
    Public Function StartEnterpriseServer() As Integer
        Dim iPort As Integer = FreePort()
        ' Builds a new database in AppFolder from the shipped SQL script using sqlite3.
        Shell("cd '" & AppFolder & "' && sqlite3 pcGuardIT.db < pcGuardIT.Database.sql")
        Dim strConfig As String = AppFile("pcGuardITEnterpriseServer.exe.config")
        ' Only the literal text value="15121" is replaced; a config file without that exact text
        ' keeps its port.
        File.WriteAllText(strConfig, File.ReadAllText(strConfig).Replace("value=""15121""", "value=""" & iPort & """"))
        Dim psi As New ProcessStartInfo("mono", "pcGuardITEnterpriseServer.exe")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.WorkingDirectory = AppFolder
        _server = Process.Start(psi)
        ' Blocks until the server writes its first line, taken as the sign that it is listening
        ' before the port is returned.
        _server.StandardOutput.ReadLine()
        Return iPort
    End Function

    ''' <summary>Rows of a query on the enterprise database, columns joined by "|".</summary>
    Public Function Query(ByVal strSql As String) As String()
        ' The SQL is wrapped in double quotes as one sqlite3 argument; sqlite3 separates columns
        ' with "|" by default.
        Dim psi As New ProcessStartInfo("sqlite3", "pcGuardIT.db """ & strSql & """")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.WorkingDirectory = AppFolder
        Using p As Process = Process.Start(psi)
            Dim strOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ' Empty entries are dropped, so a query with no rows gives an empty array.
            Return strOut.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The service is stopped and the server killed before their folders are deleted.
        [Stop]()
        If _server IsNot Nothing Then _server.Kill()
        Directory.Delete(AppFolder, True)
        Directory.Delete(LogFolder, True)
    End Sub

End Class

''' <summary>A minimal SMTP server on port 25 of this machine that keeps each mail it is given.</summary>
Public Class SmtpSink
    Implements IDisposable

    ''' <summary>
    ''' Binding port 25 needs the rights to use a privileged port.
    ''' </summary>
    Private ReadOnly _listener As New TcpListener(IPAddress.Loopback, 25)
    ''' <summary>
    ''' Filled by the server thread and read by the test thread; both sides lock it.
    ''' </summary>
    Public ReadOnly Mails As New List(Of String)

    Public Sub New()
        ' Set before Start so a new sink can bind port 25 soon after an earlier one has closed.
        _listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        _listener.Start()
        Dim thread As New Thread(AddressOf Serve)
        ' A background thread does not keep the test process alive after the tests end.
        thread.IsBackground = True
        thread.Start()
    End Sub

    ''' <summary>
    ''' Serves one connection at a time. Each gets a 220 greeting; DATA gathers lines up to a lone
    ''' "." as one mail, QUIT ends the session, and any other verb gets 250. When Dispose stops the
    ''' listener, AcceptTcpClient throws and the empty Catch ends the thread quietly.
    ''' </summary>
    Private Sub Serve()
        Try
            Do
                Using client As TcpClient = _listener.AcceptTcpClient()
                    Dim reader As New StreamReader(client.GetStream(), Encoding.ASCII)
                    Dim writer As New StreamWriter(client.GetStream(), Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                    writer.WriteLine("220 localhost")
                    Do
                        Dim strLine As String = reader.ReadLine()
                        If strLine Is Nothing Then Exit Do
                        ' The verb is the first space-separated word, uppercased, so "ehlo host"
                        ' is handled as EHLO.
                        Dim strVerb As String = strLine.Split(" "c)(0).ToUpperInvariant()
                        If strVerb = "DATA" Then
                            writer.WriteLine("354 go on")
                            Dim sbMail As New StringBuilder
                            Do
                                strLine = reader.ReadLine()
                                If strLine = "." Then Exit Do
                                sbMail.AppendLine(strLine)
                            Loop
                            SyncLock Mails
                                Mails.Add(sbMail.ToString())
                            End SyncLock
                            writer.WriteLine("250 kept")
                        ElseIf strVerb = "QUIT" Then
                            writer.WriteLine("221 bye")
                            Exit Do
                        Else
                            writer.WriteLine("250 ok")
                        End If
                    Loop
                End Using
            Loop
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The mails as one text, quoted-printable soft breaks joined.</summary>
    Public Function WaitForMail(Optional ByVal iSeconds As Integer = 30) As String
        ' The WaitFor result is ignored: after a timeout this returns whatever is held, which may
        ' be empty text. Joined mails lose each "=" before a line feed (quoted-printable soft
        ' breaks, since AppendLine writes LF here), and =3D becomes "="; other escapes stay
        ' encoded.
        ServiceRun.WaitFor(Function() Mails.Count > 0, iSeconds)
        SyncLock Mails
            Return String.Join(vbLf, Mails).Replace("=" & vbLf, "").Replace("=3D", "=")
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _listener.Stop()
    End Sub

End Class
