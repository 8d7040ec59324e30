Imports System.IO
Imports System.Windows.Forms

''' <summary>Finds the build's output folder and runs its programs as their users do.</summary>
Public Module Product

    ''' <summary>
    ''' Walks up from the test assembly's base directory until a folder holds the solution file,
    ''' then returns that folder's bin subfolder. Outside the source tree the walk passes the root,
    ''' GetDirectoryName yields Nothing and Path.Combine throws.
    ''' </summary>
    Public ReadOnly Property Folder As String
        Get
            Dim strDir As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(strDir, "pcGuardIT.slnx"))
                ' BaseDirectory ends with a separator, and GetDirectoryName of "a/b/" gives "a/b"
                ' rather than "a", so the trailing separator is trimmed first to really step up
                ' one level.
                strDir = Path.GetDirectoryName(strDir.TrimEnd(Path.DirectorySeparatorChar))
            Loop
            Return Path.Combine(strDir, "bin")
        End Get
    End Property

    ''' <summary>
    ''' Each call makes a new folder under the system temp path, named with a dashless GUID ("N"
    ''' format), so parallel or repeated runs never share one; the caller deletes it.
    ''' </summary>
    Public Function NewTempFolder() As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "pcGuardIT.Tests." & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Return strDir
    End Function

    ''' <summary>Runs a shell command line; returns its output, trimmed.</summary>
    Public Function Shell(ByVal strCommand As String) As String
        ' The command is passed to sh -c inside double quotes, so callers quote paths with single
        ' quotes; a double quote inside strCommand would end the argument early. Standard output
        ' is read to the end before WaitForExit, so a full pipe cannot stall the child.
        Dim psi As New ProcessStartInfo("/bin/sh", "-c """ & strCommand & """")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim strOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return strOut.Trim()
        End Using
    End Function

    ''' <summary>Runs a program of the output folder under Mono with the given event log folder; returns its output.</summary>
    Public Function Run(ByVal strExe As String, ByVal strEventLogFolder As String, ByVal ParamArray strArgs() As String) As String
        ' Arguments are joined with plain spaces and no quoting, so a caller quotes any argument
        ' holding spaces itself, as WriteEvent does for its message.
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(Folder, strExe) & """ " & String.Join(" ", strArgs))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.WorkingDirectory = Folder
        ' With MONO_EVENTLOG_TYPE set to local plus a folder, Mono's EventLog keeps each entry as
        ' a file under that folder, where ServiceRun.Entries reads it back.
        psi.EnvironmentVariables("MONO_EVENTLOG_TYPE") = "local:" & strEventLogFolder
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(psi)
            Dim strOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ' Unlike Shell, the output is returned untrimmed.
            Return strOut
        End Using
    End Function

End Module

''' <summary>Reads the parts' non-public members, as the designer-made fields of a form.</summary>
Public Module Members

    ''' <summary>
    ''' Searches one type level at a time with DeclaredOnly while walking BaseType, because a
    ''' private member of a base class is not found through the derived type. At each level a
    ''' property wins over a field of the same name, and the most derived level wins; when nothing
    ''' matches, a MissingMemberException names the runtime type.
    ''' </summary>
    Public Function Member(ByVal obj As Object, ByVal strName As String) As Object
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Dim t As Type = obj.GetType()
        Do Until t Is Nothing
            Dim prop As Reflection.PropertyInfo = t.GetProperty(strName, flags Or Reflection.BindingFlags.DeclaredOnly)
            If prop IsNot Nothing Then Return prop.GetValue(obj, Nothing)
            Dim fld As Reflection.FieldInfo = t.GetField(strName, flags Or Reflection.BindingFlags.DeclaredOnly)
            If fld IsNot Nothing Then Return fld.GetValue(obj)
            t = t.BaseType
        Loop
        Throw New MissingMemberException(obj.GetType().Name, strName)
    End Function

    ''' <summary>
    ''' Unlike Member, this looks only at what GetMethod finds on the runtime type: a private method
    ''' of a base class is not found, and two overloads of the name make GetMethod throw
    ''' AmbiguousMatchException.
    ''' </summary>
    Public Sub Invoke(ByVal obj As Object, ByVal strName As String, ByVal ParamArray args() As Object)
        obj.GetType().GetMethod(strName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(obj, args)
    End Sub

End Module
