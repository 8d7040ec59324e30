''' <summary>
''' One event-log entry as the service collects it and the Event Log Viewer saves it as a filter
''' row. Serializable so it crosses the remoting boundary by value.
''' </summary>
<Serializable()> Public Class ClassEventLogEntry
    Public EntryType As String = ""
    Public DateTime As String = ""
    Public Source As String = ""
    Public Category As String = ""
    Public EventID As String = ""
    Public UserName As String = ""
    Public MachineName As String = ""
    Public Message As String = ""
    Public Checked As Boolean = True
    Public Urgent As Boolean = False
End Class
