' Builds an HTML status mail about one computer and sends it through the SMTP library.
' SendMailToRecipient sets up server, credentials, sender, one recipient, the two chart images and
' the subject, then asks BuildHtmlBody for the body. BuildHtmlBody joins the output of
' GenerateHtmlLine and the drive, file and event log table generators in a fixed order. The shared
' state must be set before sending: clsProperties gives server, addresses and picture format,
' collClassEventLogEventHandler holds the event log sections, and bIsLicenseValid decides whether
' demo notices are added. _strAppNameforEventLog names the source for the event log entries.
Option Strict Off
Option Explicit On 

Imports gallelin.pcGuardITCommon
Imports gallelin.smtp
Imports System.ServiceProcess
Imports System.Diagnostics


Public Class ClassPcGuardITServiceCommon
    ' class contains commonly used things
    ' to avoid double definitions

    ' localization class
    Public clsLocalize As New ClassLocalize("PcGuardITService.ResourcePcGuardITService")

    ' collection for event log entries
    Public collClassEventLogEventHandler As New Collection
    ' class for settings
    Public clsProperties As New ClassPcGuardITProperties

    ' Appname ( displayname ) of EventLogSystem
    Public _strAppNameforEventLog As String

    ''' <summary>
    ''' Writes the Mail_Done and ErrorSendingMail entries, always under the name held in
    ''' _strAppNameforEventLog, so that field should be filled before a mail is sent.
    ''' </summary>
    Dim _clsWriteToEventLog As New ClassWriteToEventLog
    ''' <summary>
    ''' Starts False, so until a caller sets it every drive, file and event log section gets the
    ''' demo notice, and the table generators receive False.
    ''' </summary>
    Friend bIsLicenseValid As Boolean = False

    ''' <summary>
    ''' Returns False when SendMail returns False or anything throws. Only an ApplicationException
    ''' is logged as an error here, and only success logs Mail_Done.
    ''' </summary>
    Public Function SendMailToRecipient(ByRef objWMI As ClassWMI, Optional ByVal bUrgentFlag As Boolean = False) As Boolean
        ' sends the results to the mailrecipient
        Dim bRetVal As Boolean = True
        ' Outer handler: a failure while building the config, the message or the body, or any
        ' exception from SendMail other than ApplicationException, ends here and returns False
        ' without an event log entry.
        Try


            ' When the server needs no authentication, empty user and password are set on purpose
            ' so that no stale credentials go out.
            Dim smtpConfig As SmtpConfig = New SmtpConfig
            smtpConfig.Host = clsProperties.MailSmtpServerIP
            If clsProperties.SmtpServerNeedsAuth Then
                smtpConfig.Username = clsProperties.MailSmtpUser
                smtpConfig.Password = clsProperties.MailSmtpPass
            Else
                smtpConfig.Username = ""
                smtpConfig.Password = ""
            End If

            smtpConfig.Timeout = 30
            smtpConfig.Logging = True
            Dim smtpMessage As Message = New Message

            smtpMessage.HTMLBody = True
            smtpMessage.From = New Email(clsProperties.MailFrom)

            ' Only one address, MailTo, is added; the library takes its recipients as an ArrayList
            ' of Email objects.
            Dim recipTo As New ArrayList
            recipTo.Add(New Email(clsProperties.MailTo))
            smtpMessage.To = recipTo

            ' add the picture 
            Try

                ' Both charts share one list, and Images is assigned again after each Add, so if
                ' the second image fails the first one is still attached; any failure here is
                ' ignored and the mail is still sent.
                Dim images As New ArrayList

                images.Add(New Image(System.Windows.Forms.Application.StartupPath + "\Temp\" + "CpuRaster.gif"))
                smtpMessage.Images = images

                images.Add(New Image(System.Windows.Forms.Application.StartupPath + "\Temp\" + "MemRaster.gif"))
                smtpMessage.Images = images

            Catch
            End Try


            ' The urgent flag sets High priority and the urgent subject here, and the urgent
            ' header in BuildHtmlBody. Subject example: "<LogFrom> PC01 <Generated> " followed by
            ' the current time.
            If Not bUrgentFlag Then
                smtpMessage.Priority = Message.MailPriority.Normal
                smtpMessage.Subject = clsLocalize.GetLocalizedString("mail.Header.LogFrom") & " " & objWMI.ComputerName & " " & clsLocalize.GetLocalizedString("mail.Header.Generated") & " " & Now.ToString
            Else
                smtpMessage.Priority = Message.MailPriority.High
                smtpMessage.Subject = clsLocalize.GetLocalizedString("mail.Header.Urgent") & " " & objWMI.ComputerName & " " & clsLocalize.GetLocalizedString("mail.Header.Generated") & " " & Now.ToString
            End If

            ' The same urgent flag is passed on, so the body header matches the subject and
            ' priority chosen above.
            smtpMessage.Body = BuildHtmlBody(objWMI, collClassEventLogEventHandler, bUrgentFlag)

            Dim clsSmtp As Smtp
            clsSmtp = New Smtp
            clsSmtp.Config = smtpConfig
            clsSmtp.Message = smtpMessage

            ' Stays False if SendMail throws, and bRetVal is then set to False in the handler
            ' below.
            Dim bSendResult As Boolean = False
            Try
                bSendResult = clsSmtp.SendMail()

                If bSendResult Then
                    bRetVal = True
                    _clsWriteToEventLog.WriteMessageToEventLog(ClassWriteToEventLog.enuEventLogMessages.Mail_Done, _strAppNameforEventLog, "", EventLogEntryType.Information)
                Else
                    bRetVal = False
                End If
            Catch ex As ApplicationException
                ' log an event
                bRetVal = False
                _clsWriteToEventLog.WriteMessageToEventLog(ClassWriteToEventLog.enuEventLogMessages.ErrorSendingMail, _strAppNameforEventLog, ex.Message, EventLogEntryType.Error)
            End Try
        Catch ex As Exception
            ' error with mail
            bRetVal = False
        End Try
        Return bRetVal
    End Function

    ''' <summary>
    ''' Appends, in order: body start, normal or urgent header table, computer information, the two
    ''' performance images, the drive table, the file table, one section per event log handler, then
    ''' the closing table, rule, footer and body end. Each middle block has its own Try. The first
    ''' and last blocks append the exception text to the mail, while the drive and file blocks drop
    ''' errors silently and may leave a section half written. The closing markup is outside any Try,
    ''' so it is always added.
    ''' </summary>
    Public Function BuildHtmlBody(ByRef objWMI As ClassWMI, ByRef collClassEventLogEventHandler As Collection, Optional ByVal bUrgentFlag As Boolean = False) As String

        Dim strHtmlBody As String = ""
        Dim colClassDriveEntry As Collection

        Dim colClassFileEntry As New Collection

        Dim enuLineColor As enuHtmlLineColor = Nothing

        Dim clsEventHandler As ClassEventLogEventHandler

        Try
            ' The title text is a fixed literal and is not localized like the other captions.
            strHtmlBody = strHtmlBody & GenerateHtmlLine("pcGuardIT Daily Log", enuHtmlLineType.BodyStart, "", enuHtmlLineColor.White)
            If Not bUrgentFlag Then
                strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.Header") & " " & objWMI.ComputerName, enuHtmlLineType.TableStart, "", enuHtmlLineColor.White)
                strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)
            Else
                strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.UrgentHeader") & " " & objWMI.ComputerName, enuHtmlLineType.TableUrgentStart, "", enuHtmlLineColor.White)
                strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)
            End If

            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.Computerinformation"), enuHtmlLineType.SubTitle, "", enuHtmlLineColor.White)
            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)
            ' The information rows alternate Grey and White to stripe the table.
            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.Computername"), enuHtmlLineType.TwoParameterLine, objWMI.ComputerName, enuHtmlLineColor.Grey)
            ' IP addresses are resolved from the computer name at build time, not read from the
            ' WMI object.
            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.IpAddresses"), enuHtmlLineType.TwoParameterLine, ClassNetwork.funcGetIpAddressByName(objWMI.ComputerName), enuHtmlLineColor.White)
            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.Descr"), enuHtmlLineType.TwoParameterLine, objWMI.ComputerDescription, enuHtmlLineColor.Grey)
            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.Os"), enuHtmlLineType.TwoParameterLine, objWMI.OsName, enuHtmlLineColor.White)
            ' Service pack and version share one row, e.g. "Service Pack 2" and "5.1.2600" give
            ' "Service Pack 2 / 5.1.2600".
            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.Build"), enuHtmlLineType.TwoParameterLine, objWMI.OsServicePack & " / " & objWMI.OsVersion, enuHtmlLineColor.Grey)
            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.Memory"), enuHtmlLineType.TwoParameterLine, objWMI.TotalPhysicalMemory, enuHtmlLineColor.White)
            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.System"), enuHtmlLineType.TwoParameterLine, objWMI.SystemType, enuHtmlLineColor.Grey)

            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)

            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.PerfCounter"), enuHtmlLineType.SubTitle, "", enuHtmlLineColor.White)
            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)
            ' The full file path is passed as the line text for a centered image. These are the
            ' same two Temp files that SendMailToRecipient attaches.
            strHtmlBody = strHtmlBody & GenerateHtmlLine(System.Windows.Forms.Application.StartupPath + "\Temp\" + "CpuRaster.gif", enuHtmlLineType.CenteredImage, "", enuHtmlLineColor.White)
            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)
            strHtmlBody = strHtmlBody & GenerateHtmlLine(System.Windows.Forms.Application.StartupPath + "\Temp\" + "MemRaster.gif", enuHtmlLineType.CenteredImage, "", enuHtmlLineColor.White)
            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)

        Catch ex As Exception
            strHtmlBody = strHtmlBody & ex.ToString
        End Try

        Try
            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.HdInfo"), enuHtmlLineType.SubTitle, "", enuHtmlLineColor.White)
            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)
            ' The drive collection comes from the WMI object and is prepared by LoadDriveEntries
            ' before the table is built from it.
            colClassDriveEntry = objWMI.DriveInformation
            ' collects and transfers data in structure for easier and faster calculatiing
            ClassCommon.LoadDriveEntries(colClassDriveEntry, False)
            enuLineColor = enuHtmlLineColor.White
            ' A span row is opened, the drive table is written into it, and the demo notice, if
            ' any, goes inside the span before it is closed below.
            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.SpanLineStart, "", enuHtmlLineColor.White) & GenerateDriveInfoTable(colClassDriveEntry, clsProperties.MailPictureFormat, bIsLicenseValid)
            If Not bIsLicenseValid Then
                strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.DemoInfo"), enuHtmlLineType.CenteredLine, "", enuHtmlLineColor.White)
            End If


            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.SpanLineEnd, "", enuHtmlLineColor.White) & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)
        Catch ex As Exception

        End Try

        Try
            ' Fills the new, empty collection with the file entries; the file table is built only
            ' from what this call adds.
            ClassCommon.LoadFileEntries(colClassFileEntry)

            strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.FileInfo"), enuHtmlLineType.SubTitle, "", enuHtmlLineColor.White)
            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)
            enuLineColor = enuHtmlLineColor.White
            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.SpanLineStart, "", enuHtmlLineColor.White) & GenerateFileInfoTable(colClassFileEntry, clsProperties.MailPictureFormat, bIsLicenseValid)
            If Not bIsLicenseValid Then
                strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.DemoInfo"), enuHtmlLineType.CenteredLine, "", enuHtmlLineColor.White)
            End If
            strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.SpanLineEnd, "", enuHtmlLineColor.White) & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)

        Catch ex As Exception

        End Try

        ' now add the event logs
        Try
            ' Each item is taken as an event log handler. An item of another type throws, the
            ' exception text is appended, and the remaining handlers are skipped. An empty
            ' collection gives no event log sections.
            For Each clsEventHandler In collClassEventLogEventHandler
                ' One section per handler, titled with its log file name; the table is built from
                ' that handler's glColEventLog.
                strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.EventLog") & " " & clsEventHandler.LogFileName, enuHtmlLineType.SubTitle, "", enuHtmlLineColor.White) & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White) & GenerateHtmlLine("", enuHtmlLineType.SpanLineStart, "", enuHtmlLineColor.White) & GenerateEventLogTable(clsEventHandler.glColEventLog, clsProperties.MailPictureFormat, bIsLicenseValid)
                If Not bIsLicenseValid Then
                    strHtmlBody = strHtmlBody & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.DemoInfo"), enuHtmlLineType.CenteredLine, "", enuHtmlLineColor.White)
                End If
                strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.SpanLineEnd, "", enuHtmlLineColor.White) & GenerateHtmlLine("", enuHtmlLineType.EmptyLine, "", enuHtmlLineColor.White)

            Next
        Catch ex As Exception
            strHtmlBody = strHtmlBody & ex.ToString
        End Try
        strHtmlBody = strHtmlBody & GenerateHtmlLine("", enuHtmlLineType.TableEnd, "", enuHtmlLineColor.White) & GenerateHtmlLine("", enuHtmlLineType.HorizontalLine, "", enuHtmlLineColor.White) & GenerateHtmlLine(clsLocalize.GetLocalizedString("mail.Html.Copyright") & " " & System.Windows.Forms.Application.ProductVersion, enuHtmlLineType.Footer, "", enuHtmlLineColor.White) & GenerateHtmlLine("", enuHtmlLineType.BodyEnd, "", enuHtmlLineColor.White)
        Return strHtmlBody
    End Function



End Class
