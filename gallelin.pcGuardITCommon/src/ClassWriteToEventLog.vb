''' <summary>
''' Writes the service's own messages to the event log under the given source. The event id is
''' the message's number.
''' </summary>
Public Class ClassWriteToEventLog

    ''' <summary>
    ''' Only ServiceStarted has an explicit value and each later member counts up by one. So
    ''' ServiceStopped is 7001, SendMailFailed 7007 and ErrorSendingMail 7010. These numbers become
    ''' the event ids.
    ''' </summary>
    Public Enum enuEventLogMessages
        ServiceStarted = 7000
        ServiceStopped
        ConfigurationLoaded
        ConfigurationReloaded
        ConfigurationNotLoaded
        GeneralError
        SendingMail
        SendMailFailed
        UrgentFlagDetected
        Mail_Done
        ErrorSendingMail
    End Enum

    Public Sub WriteMessageToEventLog(ByVal enuMessage As enuEventLogMessages, ByVal strSource As String, ByVal strAdditionalText As String, ByVal enuEntryType As EventLogEntryType)
        Dim strMessage As String = ""
        ' A value outside the enum matches no case, so the base text stays empty.
        Select Case enuMessage
            Case enuEventLogMessages.ServiceStarted
                strMessage = "pcGuardIT service started."
            Case enuEventLogMessages.ServiceStopped
                strMessage = "pcGuardIT service stopped."
            Case enuEventLogMessages.ConfigurationLoaded
                strMessage = "Configuration loaded."
            Case enuEventLogMessages.ConfigurationReloaded
                strMessage = "Configuration reloaded."
            Case enuEventLogMessages.ConfigurationNotLoaded
                strMessage = "Configuration could not be loaded (pcGuardIT.Properties.xml). Retrying."
            Case enuEventLogMessages.GeneralError
                strMessage = "Error."
            Case enuEventLogMessages.SendingMail
                strMessage = "Sending mail."
            Case enuEventLogMessages.SendMailFailed
                strMessage = "Sending mail failed."
            Case enuEventLogMessages.UrgentFlagDetected
                strMessage = "Urgent flag detected, sending mail now."
            Case enuEventLogMessages.Mail_Done
                strMessage = "Mail sent."
            Case enuEventLogMessages.ErrorSendingMail
                strMessage = "Error while sending mail."
        End Select
        ' Extra text follows after one space. For example, SendMailFailed with "timeout" gives
        ' "Sending mail failed. timeout".
        If strAdditionalText <> "" Then
            strMessage = strMessage & " " & strAdditionalText
        End If
        Try
            ' The enum value is cast to become the event id, e.g. 7007 for SendMailFailed. Any
            ' failure, such as lacking the rights to register a new source, is swallowed, so a
            ' logging problem never reaches the caller.
            EventLog.WriteEntry(strSource, strMessage, enuEntryType, CInt(enuMessage))
        Catch ex As Exception
        End Try
    End Sub

End Class
