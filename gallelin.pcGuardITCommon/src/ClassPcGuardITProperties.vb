''' <summary>
''' Holds the program's settings (licence, mail, log schedule, server endpoints and channel
''' switches) and stores them as XML in pcGuardIT.Properties.xml beside the executable, where
''' XmlSerializer writes the public properties. LoadProperties parses the file into a temporary
''' instance and copies it into the fields, passing both passwords through FUNC_Listen and turning
''' an empty syslog port into 514; any failure returns False. SaveProperties copies another instance
''' in, passes its passwords through FUNC_Wisper and writes itself, so this object then holds the
''' FUNC_Wisper output until reloaded. CheckForSendLogToday reads LogSendDays as seven flags, Monday
''' first: with "1111100" a Saturday gives False.
''' </summary>
<Serializable()> Public Class ClassPcGuardITProperties

    <NonSerialized()> Dim _clsWisper As New ClassWisperStream
    <NonSerialized()> Dim _strKeyUserID As String = ""                                            'license key to validate
    <NonSerialized()> Dim _strKeyPasswd As String = ""
    <NonSerialized()> Dim _strActivationKey As String = ""
    <NonSerialized()> Dim _bUseOnlineService As Boolean = True
    <NonSerialized()> Dim _strLicenseKeyManagerServerIP As String = ""                            'Ip to license key generation/validation
    <NonSerialized()> Dim _strMailTo As String = ""
    <NonSerialized()> Dim _strMailFrom As String = ""
    <NonSerialized()> Dim _strMailSmtpServerIP As String = ""
    <NonSerialized()> Dim _strMailFormat As String = "HTML"
    <NonSerialized()> Dim _strMailPictureFormat As String = "PNG"
    <NonSerialized()> Dim _bSmtpServerNeedsAuth As Boolean = False
    <NonSerialized()> Dim _strMailSmtpUser As String = ""
    <NonSerialized()> Dim _strMailSmtpPass As String = ""
    <NonSerialized()> Dim _strLogTimeToSend As String = ""
    <NonSerialized()> Dim _bLogSendEveryDay As Boolean = True
    <NonSerialized()> Dim _strLogSendDays As String = "1111100"
    <NonSerialized()> Dim _bGuiUseEffects As Boolean = True
    <NonSerialized()> Dim _bUserNameForEventLogFilter As Boolean = False
    <NonSerialized()> Dim _strEnterpriseServerIp As String = "127.0.0.1"
    <NonSerialized()> Dim _strEnterpriseServerPort As String = "15121"
    <NonSerialized()> Dim _strClientServerPort As String = "15120"
    <NonSerialized()> Dim _strSyslogServerIp As String = ""
    <NonSerialized()> Dim _strSyslogServerPort As String = "514"
    <NonSerialized()> Dim _bCommSendEmail As Boolean = True
    <NonSerialized()> Dim _bCommRemoting As Boolean = False
    <NonSerialized()> Dim _bCommSyslog As Boolean = False

    Public Property KeyUserID() As String
        Get
            KeyUserID = _strKeyUserID
        End Get
        Set(ByVal Value As String)
            _strKeyUserID = Value
        End Set
    End Property

    Public Property KeyPasswd() As String
        Get
            KeyPasswd = _strKeyPasswd
        End Get
        Set(ByVal Value As String)
            _strKeyPasswd = Value
        End Set
    End Property

    Public Property ActivationKey() As String
        Get
            ActivationKey = _strActivationKey
        End Get
        Set(ByVal Value As String)
            _strActivationKey = Value
        End Set
    End Property

    Public Property UseOnlineService() As Boolean
        Get
            UseOnlineService = _bUseOnlineService
        End Get
        Set(ByVal Value As Boolean)
            _bUseOnlineService = Value
        End Set
    End Property

    Public Property LicenseKeyManagerServerIP() As String
        Get
            LicenseKeyManagerServerIP = _strLicenseKeyManagerServerIP
        End Get
        Set(ByVal Value As String)
            _strLicenseKeyManagerServerIP = Value
        End Set
    End Property

    Public Property MailTo() As String
        Get
            MailTo = _strMailTo
        End Get
        Set(ByVal Value As String)
            _strMailTo = Value
        End Set
    End Property

    Public Property MailFrom() As String
        Get
            MailFrom = _strMailFrom
        End Get
        Set(ByVal Value As String)
            _strMailFrom = Value
        End Set
    End Property

    Public Property MailSmtpServerIP() As String
        Get
            MailSmtpServerIP = _strMailSmtpServerIP
        End Get
        Set(ByVal Value As String)
            _strMailSmtpServerIP = Value
        End Set
    End Property

    Public Property MailFormat() As String
        Get
            MailFormat = _strMailFormat
        End Get
        Set(ByVal Value As String)
            _strMailFormat = Value
        End Set
    End Property

    Public Property MailPictureFormat() As String
        Get
            MailPictureFormat = _strMailPictureFormat
        End Get
        Set(ByVal Value As String)
            _strMailPictureFormat = Value
            If Trim(_strMailPictureFormat) = "" Then
                _strMailPictureFormat = "PNG"
            End If
        End Set
    End Property

    Public Property SmtpServerNeedsAuth() As Boolean
        Get
            SmtpServerNeedsAuth = _bSmtpServerNeedsAuth
        End Get
        Set(ByVal Value As Boolean)
            _bSmtpServerNeedsAuth = Value
        End Set
    End Property

    Public Property MailSmtpUser() As String
        Get
            MailSmtpUser = _strMailSmtpUser
        End Get
        Set(ByVal Value As String)
            _strMailSmtpUser = Value
        End Set
    End Property

    Public Property MailSmtpPass() As String
        Get
            MailSmtpPass = _strMailSmtpPass
        End Get
        Set(ByVal Value As String)
            _strMailSmtpPass = Value
        End Set
    End Property

    Public Property LogTimeToSend() As String
        Get
            LogTimeToSend = _strLogTimeToSend
        End Get
        Set(ByVal Value As String)
            _strLogTimeToSend = Value
        End Set
    End Property

    Public Property LogSendEveryDay() As Boolean
        Get
            LogSendEveryDay = _bLogSendEveryDay
        End Get
        Set(ByVal Value As Boolean)
            _bLogSendEveryDay = Value
        End Set
    End Property

    Public Property LogSendDays() As String
        Get
            LogSendDays = _strLogSendDays
        End Get
        Set(ByVal Value As String)
            _strLogSendDays = Value
        End Set
    End Property

    Public Property GuiUseEffects() As Boolean
        Get
            GuiUseEffects = _bGuiUseEffects
        End Get
        Set(ByVal Value As Boolean)
            _bGuiUseEffects = Value
        End Set
    End Property

    Public Property UserNameForEventLogFilter() As Boolean
        Get
            UserNameForEventLogFilter = _bUserNameForEventLogFilter
        End Get
        Set(ByVal Value As Boolean)
            _bUserNameForEventLogFilter = Value
        End Set
    End Property

    Public Property EnterpriseServerIp() As String
        Get
            EnterpriseServerIp = _strEnterpriseServerIp
        End Get
        Set(ByVal Value As String)
            _strEnterpriseServerIp = Value
        End Set
    End Property

    Public Property EnterpriseServerPort() As String
        Get
            EnterpriseServerPort = _strEnterpriseServerPort
        End Get
        Set(ByVal Value As String)
            _strEnterpriseServerPort = Value
        End Set
    End Property

    Public Property SyslogServerIp() As String
        Get
            SyslogServerIp = _strSyslogServerIp
        End Get
        Set(ByVal Value As String)
            _strSyslogServerIp = Value
        End Set
    End Property

    Public Property SyslogServerPort() As String
        Get
            SyslogServerPort = _strSyslogServerPort
        End Get
        Set(ByVal Value As String)
            _strSyslogServerPort = Value
        End Set
    End Property

    Public Property ClientServerPort() As String
        Get
            ClientServerPort = _strClientServerPort
        End Get
        Set(ByVal Value As String)
            _strClientServerPort = Value
        End Set
    End Property

    Public Property CommSendEmail As Boolean
        Get
            CommSendEmail = _bCommSendEmail
        End Get
        Set(ByVal Value As Boolean)
            _bCommSendEmail = Value
        End Set
    End Property

    Public Property CommRemoting As Boolean
        Get
            CommRemoting = _bCommRemoting
        End Get
        Set(ByVal Value As Boolean)
            _bCommRemoting = Value
        End Set
    End Property

    Public Property CommSyslog As Boolean
        Get
            CommSyslog = _bCommSyslog
        End Get
        Set(ByVal Value As Boolean)
            _bCommSyslog = Value
        End Set
    End Property

    Public Function LoadProperties() As Boolean
        LoadProperties = True
        Dim xReader As System.IO.FileStream = Nothing
        Try
            Dim clsTempProperties As New ClassPcGuardITProperties
            xReader = New System.IO.FileStream(Windows.Forms.Application.StartupPath & "\" & "pcGuardIT.Properties.xml", IO.FileMode.Open, IO.FileAccess.Read)
            Dim xs As New System.Xml.Serialization.XmlSerializer(clsTempProperties.GetType())
            clsTempProperties = xs.Deserialize(xReader)
            _strKeyUserID = clsTempProperties.KeyUserID
            _strKeyPasswd = _clsWisper.FUNC_Listen(clsTempProperties.KeyPasswd)
            _strMailTo = clsTempProperties.MailTo
            _strMailFrom = clsTempProperties.MailFrom
            _strMailSmtpServerIP = clsTempProperties.MailSmtpServerIP
            _strMailFormat = clsTempProperties.MailFormat
            _strMailPictureFormat = clsTempProperties.MailPictureFormat
            _bSmtpServerNeedsAuth = clsTempProperties.SmtpServerNeedsAuth
            _strMailSmtpUser = clsTempProperties.MailSmtpUser
            _strMailSmtpPass = _clsWisper.FUNC_Listen(clsTempProperties.MailSmtpPass)
            _strLogTimeToSend = clsTempProperties.LogTimeToSend
            _bLogSendEveryDay = clsTempProperties.LogSendEveryDay
            _strLogSendDays = clsTempProperties.LogSendDays
            _bGuiUseEffects = clsTempProperties.GuiUseEffects
            _bUserNameForEventLogFilter = clsTempProperties.UserNameForEventLogFilter
            _strEnterpriseServerIp = clsTempProperties.EnterpriseServerIp
            _strEnterpriseServerPort = clsTempProperties.EnterpriseServerPort
            _strSyslogServerIp = clsTempProperties.SyslogServerIp
            _strSyslogServerPort = clsTempProperties.SyslogServerPort
            If _strSyslogServerPort = "" Then
                _strSyslogServerPort = "514"
            End If
            Try
                _strClientServerPort = clsTempProperties.ClientServerPort
            Catch ex As Exception
                _strClientServerPort = CStr(CDbl(clsTempProperties.EnterpriseServerPort) + 1)
            End Try
            _bCommSendEmail = clsTempProperties.CommSendEmail
            _bCommRemoting = clsTempProperties.CommRemoting
            _bCommSyslog = clsTempProperties.CommSyslog
            xReader.Close()
            clsTempProperties = Nothing
        Catch ex As Exception
            LoadProperties = False
            Try
                ' A file that could not be read is closed again.
                xReader.Close()
            Catch ex2 As Exception
            End Try
        End Try
    End Function

    Public Sub SaveProperties(ByRef _tmpClsProperties As ClassPcGuardITProperties)
        Dim strKeyPasswd As String = ""
        Dim strMailSmtpPass As String = ""
        Try
            strKeyPasswd = _clsWisper.FUNC_Wisper(_tmpClsProperties.KeyPasswd)
            strMailSmtpPass = _clsWisper.FUNC_Wisper(_tmpClsProperties.MailSmtpPass)
            Me.KeyUserID = _tmpClsProperties.KeyUserID
            Me.KeyPasswd = strKeyPasswd
            Me.UseOnlineService = True 'deprecated
            Me.LicenseKeyManagerServerIP = "127.0.0.1" 'deprecated
            Me.MailTo = _tmpClsProperties.MailTo
            Me.MailFrom = _tmpClsProperties.MailFrom
            Me.MailSmtpServerIP = _tmpClsProperties.MailSmtpServerIP
            Me.MailFormat = _tmpClsProperties.MailFormat
            Me.MailPictureFormat = _tmpClsProperties.MailPictureFormat
            Me.SmtpServerNeedsAuth = _tmpClsProperties.SmtpServerNeedsAuth
            Me.MailSmtpUser = _tmpClsProperties.MailSmtpUser
            Me.MailSmtpPass = strMailSmtpPass
            Me.LogTimeToSend = _tmpClsProperties.LogTimeToSend
            Me.LogSendEveryDay = _tmpClsProperties.LogSendEveryDay
            Me.LogSendDays = _tmpClsProperties.LogSendDays
            Me.GuiUseEffects = _tmpClsProperties.GuiUseEffects
            Me.UserNameForEventLogFilter = _tmpClsProperties.UserNameForEventLogFilter
            Me.EnterpriseServerIp = _tmpClsProperties.EnterpriseServerIp
            Me.EnterpriseServerPort = _tmpClsProperties.EnterpriseServerPort
            Me.SyslogServerIp = _tmpClsProperties.SyslogServerIp
            Me.SyslogServerPort = _tmpClsProperties.SyslogServerPort
            Me.ClientServerPort = _tmpClsProperties.ClientServerPort
            Me.CommSendEmail = _tmpClsProperties.CommSendEmail
            Me.CommRemoting = _tmpClsProperties.CommRemoting
            Me.CommSyslog = _tmpClsProperties.CommSyslog
            Dim xWriter As New System.IO.FileStream(Windows.Forms.Application.StartupPath & "\" & "pcGuardIT.Properties.xml", IO.FileMode.Create)
            Dim xs As New System.Xml.Serialization.XmlSerializer(Me.GetType())
            xs.Serialize(xWriter, Me)
            xWriter.Close()
        Catch ex As Exception
        End Try
    End Sub

    Function CheckForSendLogToday() As Boolean
        CheckForSendLogToday = False
        Dim i As Integer = 0
        If _bLogSendEveryDay = True Then
            CheckForSendLogToday = True
        Else
            Try
                i = Now.DayOfWeek
                If i = 0 Then
                    i = 7
                End If
                CheckForSendLogToday = Mid(_strLogSendDays, i, 1)
            Catch ex As Exception
                CheckForSendLogToday = True
            End Try
        End If
    End Function

End Class
