' Command-line tool that writes one entry to the Windows event log or prints event-log
' information. Main hands the raw arguments to CommandLineParser, which walks them left to right.
' As it goes, it fills the module-level ClassEventLogEntry, or runs the list, source lookup,
' version and help actions on the spot. Only after the whole list is processed, and only if no
' unknown switch was seen, does GenerateEventLogEntry write the collected entry; it writes nothing
' when no message was given. The verbose flag is module state read by every output helper, so it
' is set in a pre-scan before any other argument is handled.
Imports System.Diagnostics

Module ModuleMain

    '*************************************************************************************
    ' pgEvent.exe
    '
    ' Dies ist das Hauptprogramm, das alle Komponenten inkludiert und steuert
    '
    '*************************************************************************************

    Private clsEventLogEntry As New ClassEventLogEntry()
    ''' <summary>
    ''' Set once by the pre-scan in CommandLineParser and never cleared. Because the pre-scan runs
    ''' first, a /verbose placed at the end of the command line still affects the output of switches
    ''' before it.
    ''' </summary>
    Private bVerboseFlag As Boolean = False

#Region " Nested Class Declarations "

    ''' <summary>
    ''' Holds the values collected from the switches, with the defaults used for any switch that is
    ''' not given. A repeated switch simply overwrites the earlier value. An empty LogFileName means
    ''' no log name is passed on to the event-log calls.
    ''' </summary>
    <Serializable()> Public Class ClassEventLogEntry
        Public EntryType As EventLogEntryType = EventLogEntryType.Information
        Public Source As String = "pgEvent"
        Public Category As Short = 0
        Public EventID As Integer = 0
        Public Message As String = ""
        Public LogFileName As String = ""
    End Class

#End Region

    ''' <summary>
    ''' Index 0 of GetCommandLineArgs is the program itself, so the parser treats a length of 1 as
    ''' no arguments at all.
    ''' </summary>
    Public Sub Main()
        Dim strArguments() As String

        Console.WriteLine()

        ' Get Parameter
        strArguments = Environment.GetCommandLineArgs()
        ' A failed parse or write ends the process with exit code 1, so calling scripts can tell.
        If Not CommandLineParser(strArguments) Then Environment.ExitCode = 1
    End Sub

    ''' <summary>
    ''' Returns True unless an unknown switch was found or writing the entry failed. Missing or
    ''' unparsable values only print a notice and do not make it return False.
    ''' </summary>
    Private Function CommandLineParser(ByVal strArguments() As String) As Boolean
        ' Rückgabe Funktionserfolg
        CommandLineParser = True
        Dim intCounter As Integer = 0
        Dim strParameter() As String
        Dim strSwitch As String
        Dim strParameterName As String
        Dim strSearchSource As String = ""

        Try
            ' Joins all arguments and searches them case-insensitively, so any argument containing
            ' the text, such as /M="see /VERBOSE", also turns verbose mode on.
            If (InStr(1, (Join(strArguments, " ")), "/verbose", CompareMethod.Text)) > 0 Then
                bVerboseFlag = True
                DisplayVerboseInformation("Verbose mode is enabled...")
                DisplayVerboseInformation("Parsing entered parameters...")
            End If
        Catch
        End Try

        ' Keine Parameter übergeben => Symbolerklärung zum Clientgebrauch anzeigen
        If strArguments.Length = 1 Then
            ' Reached only when no arguments were passed. The function still returns True here, so
            ' the exit code stays 0 and no entry is written.
            ShowHelp()
            Exit Function
        End If

        ' Argumente werden der Reihe nach abgehandelt
        For intCounter = 1 To strArguments.Length - 1
            ' Splitting on every "=" means a value that itself contains "=", such as /M=a=b,
            ' yields three parts. CheckParameter then rejects it and the message stays unset.
            strParameter = Split(strArguments(intCounter), "=")
            ' Only the switch is lower-cased, so /T and /t are the same. Values for /S, /M and /L
            ' keep their case.
            strSwitch = LCase(strParameter(0))
            Select Case strSwitch
                ' Eintragstyp der EventLog ( E=Error, F=FailureAudit, I=Information, S=SuccessAudit, W=Warning)
                Case "/t"
                    ' "/T=" passes the check with an empty value, falls to Case Else and ends up
                    ' as Information with a notice printed.
                    If CheckParameter(strParameter, 1) Then
                        strParameterName = LCase(strParameter(1))
                        Select Case strParameterName
                            Case "e"
                                clsEventLogEntry.EntryType = EventLogEntryType.Error
                                DisplayVerboseInformation("Setting EntryType to Error")
                            Case "f"
                                clsEventLogEntry.EntryType = EventLogEntryType.FailureAudit
                                DisplayVerboseInformation("Setting EntryType to FailureAudit")
                            Case "i"
                                clsEventLogEntry.EntryType = EventLogEntryType.Information
                                DisplayVerboseInformation("Setting EntryType to Information")
                            Case "s"
                                clsEventLogEntry.EntryType = EventLogEntryType.SuccessAudit
                                DisplayVerboseInformation("Setting EntryType to SuccessAudit")
                            Case "w"
                                clsEventLogEntry.EntryType = EventLogEntryType.Warning
                                DisplayVerboseInformation("Setting EntryType to Warning")
                            Case Else
                                clsEventLogEntry.EntryType = EventLogEntryType.Information
                                Console.WriteLine("Unknown EntryType " & strParameter(1) & ". Set to value: Information")
                        End Select
                    End If

                ' Name der Eventlogdatei
                Case "/l"
                    Try
                        If CheckParameter(strParameter, 1) Then
                            clsEventLogEntry.LogFileName = strParameter(1)
                            ' Embedded quotation marks are stripped from the log name so a quoted
                            ' name containing a blank is stored without them.
                            clsEventLogEntry.LogFileName = Replace(clsEventLogEntry.LogFileName, """", "")
                            DisplayVerboseInformation("Set Logfilename to " & clsEventLogEntry.LogFileName)
                        End If
                    Catch
                    End Try

                ' Quelle fürs Event
                Case "/s"
                    Try
                        If CheckParameter(strParameter, 1) Then
                            clsEventLogEntry.Source = strParameter(1)
                            DisplayVerboseInformation("Setting Source to " & clsEventLogEntry.Source)
                        End If
                    Catch ex As Exception
                        DisplayErrorMessage(ex.Message)
                    End Try

                ' Category
                Case "/c"
                    Try
                        If CheckParameter(strParameter, 1) Then
                            ' CShort throws for text or out-of-range numbers. For example,
                            ' /C=40000 exceeds the Short range and /C= is empty; both land in the
                            ' Catch and leave Category at 0.
                            clsEventLogEntry.Category = CShort(strParameter(1))
                            DisplayVerboseInformation("Setting Category to " & strParameter(1))
                        End If
                    Catch
                        clsEventLogEntry.Category = 0
                        DisplayVerboseInformation("Could not set Category to " & strParameter(1) & ". Setting to default value 0")
                    End Try

                ' ID für Eintrag
                Case "/i"
                    Try
                        If CheckParameter(strParameter, 1) Then
                            ' Same fallback as Category: /I=abc cannot be converted by CInt, so
                            ' the Catch resets EventID to 0 instead of stopping the parse.
                            clsEventLogEntry.EventID = CInt(strParameter(1))
                            DisplayVerboseInformation("Setting EventID to " & strParameter(1))
                        End If
                    Catch
                        clsEventLogEntry.EventID = 0
                        DisplayVerboseInformation("Could not set EventID to " & strParameter(1) & ". Setting to default value 0")
                    End Try

                ' Nachricht für Einträge
                Case "/m"
                    Try
                        If CheckParameter(strParameter, 1) Then
                            clsEventLogEntry.Message = strParameter(1)
                            DisplayVerboseInformation("Setting Message to " & strParameter(1))
                        End If
                    Catch ex As Exception
                        DisplayErrorMessage(ex.Message)
                    End Try

                ' Liste registrierter EventLogs anzeigen
                Case "/listlogs"
                    DisplayVerboseInformation("Preparing to display all registered Eventlogs from " & Environment.MachineName)
                    ' Listing does not end the run. If /M is also given, the entry is still
                    ' written after the loop.
                    ListEventLogs()

                ' Suche nach Eventlogquelle nach EventLogName
                Case "/getsource"
                    Try
                        If CheckParameter(strParameter, 1) Then
                            strSearchSource = strParameter(1)
                            strSearchSource = Replace(strSearchSource, """", "")
                            DisplayVerboseInformation("Searching Source " & strSearchSource & " in all EventLogs from " & Environment.MachineName)
                            ' Like /LISTLOGS, the lookup prints immediately and the loop continues
                            ' with the next argument.
                            SearchEventLogNameOfSource(strSearchSource)
                        End If
                    Catch ex As Exception
                        DisplayErrorMessage(ex.Message)
                    End Try

                ' Versionsinfos anzeigen
                Case "/version"
                    DisplayVerboseInformation("Displaying Version Information")
                    Console.WriteLine(("Version " & GetApplicationVersion()))

                ' Verbose-Info zum Programmablauf anzeigen
                Case "/verbose"
                    ' Schon zu Anfang erledigt, deshalb hier Nichts machen...

                ' Hilfe anzeigen
                Case "/?"
                    ShowHelp()

                ' unbekannter Parameter
                Case Else
                    ' An unknown switch is reported but the loop goes on. Later switches are still
                    ' parsed and their informational actions still run.
                    Console.WriteLine("Invalid Parameter {0}", strParameter(0))

                    ' This is the only place in the loop that makes the parser fail. It suppresses
                    ' writing the entry and leads to exit code 1.
                    CommandLineParser = False

            End Select
        Next intCounter

        Try
            ' The function's own return value doubles as the success flag from the loop, so
            ' writing happens only when no unknown switch was seen.
            If CommandLineParser = True Then
                CommandLineParser = GenerateEventLogEntry(clsEventLogEntry)
            Else
                DisplayVerboseInformation("No EventLogEntry is written to EventLog")
            End If
        Catch ex As Exception
            DisplayErrorMessage("while wrinting entry in EventLog file: " & ex.Message)
        End Try

    End Function


    Private Sub ShowHelp()
        Console.WriteLine("pcGuardIT EventLog Tool (c) 2003-2006 by Fabrikam Tools Inc.")
        Console.WriteLine()
        Console.WriteLine("Version " & GetApplicationVersion())
        Console.WriteLine()
        Console.WriteLine("Writes an entry with the defined parameters into the Windows EventLog or")
        Console.WriteLine("displays EventLog relevant information. Only NT kernel based Windows")
        Console.WriteLine("versions like Windows NT, 2000, XP, 2003 and Vista are supporting EventLogs.")
        Console.WriteLine()
        Console.WriteLine("Supported options are: (The option flags are not case sensitive)")
        Console.WriteLine()
        Console.WriteLine("/L          Name of EventLog where the specified entry should be written into.")
        Console.WriteLine("            When the entered EventLog Name doesn't exist, a new EventLog")
        Console.WriteLine("            is automaticly generated.")
        Console.WriteLine("/T          Type of EventLog entry (example /T=I for Information).")
        Console.WriteLine("                 E = Error")
        Console.WriteLine("                 F = FailureAudit")
        Console.WriteLine("                 I = Information (default if parameter /T is not specified)")
        Console.WriteLine("                 S = SuccessAudit")
        Console.WriteLine("                 W = Warning")
        Console.WriteLine()
        Console.WriteLine("/S          Source (default = pgEvent).")
        Console.WriteLine("/C          Category (default = 0). Only numeric short values allowed.")
        Console.WriteLine("/I          Event ID (default = 0). Only numeric values allowed.")
        Console.WriteLine("/M          Message for EventLog. This Parameter must be entered to")
        Console.WriteLine("            generate an entry in the specified EventLog.")
        Console.WriteLine("/LISTLOGS   Lists all on the system defined Windows EventLogs.")
        Console.WriteLine("/GETSOURCE  Displays the EventLog Name of the defined Source.")
        Console.WriteLine("/VERSION    Displays pgEvent Version Information.")
        Console.WriteLine("/VERBOSE    Verbose mode. Displays more information about current activity.")
        Console.WriteLine()
        Console.WriteLine("Examples:   pgEvent /T=I /S=MySource /C=MyCategory /I=987 /M=""Testmessage...""")
        Console.WriteLine("            pgEvent /LISTLOGS")
        Console.WriteLine("            pgEvent /GETSOURCE=pgEvent")
        Console.WriteLine("            pgEvent /L=""Fabrikam Tools"" /M=""I'm generating new EventLog""")
        Console.WriteLine()
        Console.WriteLine("Info:       When a source is used once to an EventLog, then it is not")
        Console.WriteLine("            possible to assign it to another EventLog.")
        Console.WriteLine("            When a parameter is given with a blank in between, then")
        Console.WriteLine("            ""quotation marks"" should be used at start and end of parameter.")
        Console.WriteLine()
        Console.WriteLine("Please feel free to write us your feedback to pgevent@fabrikam.example or visit us")
        Console.WriteLine("at www.fabrikam.example. Every feedback or suggestion is very welcome to")
        Console.WriteLine("improve this small tool.")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Registers the source if needed, opens the target log, writes one entry and disposes the log
    ''' object. It returns True on success or when there is nothing to write, and False when any
    ''' step throws.
    ''' </summary>
    Private Function GenerateEventLogEntry(ByVal _clsEventLogEntry As ClassEventLogEntry) As Boolean
        Dim objEventLog As EventLog
        ' Function success return value
        GenerateEventLogEntry = False
        ' When Message is empty, don't make any entry in EventLog. Tbis could happen when no Message parameter was entered
        If _clsEventLogEntry.Message = "" Then
            ' Without /M this is not an error. For example, "pgEvent /LISTLOGS" reaches here and
            ' still exits with code 0.
            DisplayVerboseInformation("Nothing was written into EventLog, because /M parameter is empty.")
            GenerateEventLogEntry = True
            Exit Function
        End If

        Try
            ' When Sourcename in not assigned to a Logfile, then CreateEventSource will fail -> try to assign a new Eventlog (not possible when Sourcename is already used in another Eventlog)
            If EventLog.SourceExists(_clsEventLogEntry.Source) = False Then
                DisplayVerboseInformation("Source " & _clsEventLogEntry.Source & " not registered.")
                DisplayVerboseInformation("Registering into EventLog " & _clsEventLogEntry.LogFileName)
                ' Registers the source with the given log. When LogFileName is empty, the
                ' framework assigns the source to the Application log. A source that already
                ' exists keeps its existing log, as the help text warns.
                EventLog.CreateEventSource(_clsEventLogEntry.Source, _clsEventLogEntry.LogFileName)

            Else
                DisplayVerboseInformation("Source " & _clsEventLogEntry.Source & " is allready registered.")
            End If

            ' Handling for file handle
            If _clsEventLogEntry.LogFileName = "" Then
                ' Without a log name, the log actually written to is resolved from the Source set
                ' below when WriteEntry runs.
                objEventLog = New EventLog
            Else
                objEventLog = New EventLog(_clsEventLogEntry.LogFileName)
            End If

            ' Source is now, after succesful creation, set to Eventlog
            objEventLog.Source = _clsEventLogEntry.Source

            DisplayVerboseInformation("Writing EventLogEntry to EventLog " & _clsEventLogEntry.LogFileName)
            ' Source must be assigned before this call, because WriteEntry needs a source to write
            ' under. EventID and Category come from the parsed switches or their defaults of 0.
            objEventLog.WriteEntry(_clsEventLogEntry.Message, _clsEventLogEntry.EntryType, _clsEventLogEntry.EventID, _clsEventLogEntry.Category)

            ' Close file
            objEventLog.Dispose()

            DisplayVerboseInformation("New entry successfully written into EventLog " & _clsEventLogEntry.LogFileName)
            GenerateEventLogEntry = True

        Catch ex As Exception
            ' The exception text is printed and False is returned, which CommandLineParser passes
            ' on so Main sets exit code 1.
            DisplayErrorMessage("while inserting entry in EventLog file: " & ex.Message)
            If objEventLog IsNot Nothing Then objEventLog.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Prints one log name per line, taken from every log GetEventLogs returns on the local
    ''' machine. Each EventLog is disposed right after its name is printed. Failures, such as access
    ''' being denied, are printed as an error rather than ending the program.
    ''' </summary>
    Private Sub ListEventLogs()
        ' Errorhandling ist für die Beseitigung Berechtigungsfehler enthalten, da sonst keine Ausgabe wegen Zugriffsverweigerung erfolgt => Benutzungsinfo entfällt
        Dim objEventLogs() As EventLog
        Dim objEventLog As EventLog

        Try
            objEventLogs = EventLog.GetEventLogs
            For Each objEventLog In objEventLogs
                Console.WriteLine(objEventLog.Log)
                objEventLog.Dispose()
            Next
            objEventLogs = Nothing

        Catch ex As Exception
            DisplayErrorMessage("while accessing the EventLog files: " & ex.Message)

        End Try
    End Sub

    Private Sub SearchEventLogNameOfSource(ByVal strSource As String)
        ' Errorhandling ist für die Beseitigung Berechtigungsfehler enthalten, da sonst keine Ausgabe wegen Zugriffsverweigerung erfolgt => Benutzungsinfo entfällt
        Dim strResult As String

        Try
            ' An empty result means the source is not registered with any log on this machine; any
            ' other value is the name of the log that owns it.
            strResult = EventLog.LogNameFromSourceName(strSource, Environment.MachineName)

            If strResult = "" Then
                ' Non-verbose output is kept to a single bare word or log name, so scripts can
                ' read it directly.
                If bVerboseFlag = False Then
                    Console.WriteLine("Not defined")
                Else
                    Console.WriteLine("Source """ & strSource & """ for Machine Name " & Environment.MachineName & " is not defined in any EventLogfile.")
                End If
            Else
                If bVerboseFlag = False Then
                    Console.WriteLine(strResult)
                Else
                    Console.WriteLine("Source """ & strSource & """ for Machine Name " & Environment.MachineName & " is defined in Logfile: " & strResult)
                End If
            End If

        Catch ex As Exception
            DisplayErrorMessage("while accessing the EventLog files: " & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Prints only when verbose mode is on. A failing console write is swallowed, so diagnostic
    ''' output can never abort the run.
    ''' </summary>
    Private Sub DisplayVerboseInformation(ByVal strText As String)
        If bVerboseFlag = True Then
            Try
                Console.WriteLine(strText)
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Error text is always printed, with or without verbose mode. A failing console write is
    ''' ignored here too.
    ''' </summary>
    Private Sub DisplayErrorMessage(ByVal strText As String)
        Try
            Console.WriteLine("Error: " & strText)
        Catch
        End Try
    End Sub

    Private Function GetApplicationVersion() As String
        Dim strFullName As String = System.Reflection.Assembly.GetExecutingAssembly().FullName
        ' The assembly full name has the form "Name, Version=major.minor.build.revision,
        ' Culture=..., PublicKeyToken=...". The second comma-separated part is taken, "Version="
        ' is removed and the leading blank trimmed, leaving just the version number.
        Return Trim(strFullName.Split(","c)(1).Replace("Version=", ""))
    End Function

    ''' <summary>
    ''' Returns True only when the split switch has exactly the requested number of values after
    ''' "=". With 1 requested, "/S" alone fails (one part) and "/S=a=b" fails (three parts).
    ''' </summary>
    Private Function CheckParameter(ByRef strParameter() As String, ByVal intNumberOfParameters As Integer) As Boolean
        CheckParameter = False
        Try
            ' Wurde hinter /X= Wert mitgegeben?
            If (strParameter.Length - 1) = intNumberOfParameters Then
                CheckParameter = True
            Else
                Console.WriteLine("No value defined for parameter {0}. Usage: {0}=value. Use /? for Help.", UCase(strParameter(0)))
            End If
        Catch ex As Exception
            DisplayErrorMessage(ex.Message)
        End Try
    End Function

End Module
