Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>pgEvent run as its users run it, against a local-file event log.</summary>
Public Class PgEventTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test gets its own log folder, and
    ''' Dispose deletes it with its contents.
    ''' </summary>
    Private ReadOnly strLogFolder As String = NewTempFolder()

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(strLogFolder, True)
    End Sub

    Private Function ReadLog(ByVal strLog As String) As EventLogEntry()
        ' The local: value points Mono's event log at files in the folder. It is set before
        ' opening the log so that the reader sees what pgEvent wrote there.
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & strLogFolder)
        Using objLog As New EventLog(strLog)
            ' The upper bound is Count minus one, so an empty log gives a zero-length array and
            ' Assert.Single then fails.
            Dim entries(objLog.Entries.Count - 1) As EventLogEntry
            objLog.Entries.CopyTo(entries, 0)
            Return entries
        End Using
    End Function

    <Fact>
    Public Sub EntryIsWrittenListedAndFound()
        ' The message switch is quoted as one argument so that its spaces survive. /T=W gives
        ' Warning, /C the category and /I the instance id checked below.
        Dim strOut As String = Run("pgEvent.exe", strLogFolder, "/L=PgTestLog", "/T=W", "/S=PgTestSource", "/C=3", "/I=987", """/M=hello event log""", "/VERBOSE")
        ' The switches are not case-sensitive, /VERBOSE as the help spells it included.
        Assert.Contains("Setting EventID to 987", strOut)
        Assert.Contains("New entry successfully written into EventLog PgTestLog", strOut)

        Dim entry As EventLogEntry = Assert.Single(ReadLog("PgTestLog"))
        Assert.Equal(EventLogEntryType.Warning, entry.EntryType)
        Assert.Equal("PgTestSource", entry.Source)
        Assert.Equal(987L, entry.InstanceId)
        Assert.Equal(3S, entry.CategoryNumber)
        Assert.Equal("hello event log", entry.Message)

        Assert.Contains("PgTestLog", Run("pgEvent.exe", strLogFolder, "/LISTLOGS"))
        Assert.Equal("PgTestLog", Run("pgEvent.exe", strLogFolder, "/GETSOURCE=PgTestSource").Trim())
        ' A source that was never registered prints Not defined instead of failing.
        Assert.Equal("Not defined", Run("pgEvent.exe", strLogFolder, "/GETSOURCE=NoSuchSource").Trim())
    End Sub

    <Fact>
    Public Sub UnknownSwitchWritesNothing()
        Run("pgEvent.exe", strLogFolder, "/L=PgTestLog", "/S=PgTestSource", "/M=first")
        Dim strOut As String = Run("pgEvent.exe", strLogFolder, "/L=PgTestLog", "/S=PgTestSource", "/X=1", "/M=second")

        ' The unknown switch stops the whole run, so only the first message reaches the log.
        Assert.Contains("Invalid Parameter /X", strOut)
        Assert.Equal("first", Assert.Single(ReadLog("PgTestLog")).Message)
    End Sub

    <Fact>
    Public Sub MissingMessageOrBadTypeStillFollowsTheRules()
        ' /T=Q and /I=x are not valid, yet the entry is still written, as Information with id 0.
        ' The next run has no /M and writes nothing, so the log holds one entry.
        Run("pgEvent.exe", strLogFolder, "/L=PgTestLog", "/S=PgTestSource", "/T=Q", "/I=x", "/M=typed")
        Run("pgEvent.exe", strLogFolder, "/L=PgTestLog", "/S=PgTestSource", "/I=5")

        Dim entry As EventLogEntry = Assert.Single(ReadLog("PgTestLog"))
        Assert.Equal(EventLogEntryType.Information, entry.EntryType)
        Assert.Equal(0L, entry.InstanceId)
    End Sub

End Class
