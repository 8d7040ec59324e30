Partial Public Class UserControlClientOptions
    Inherits gallelin.UserControlLibrary.UserControlTemplate

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlClientOptions))
        Me.PanelOptionsMiddlePart = New System.Windows.Forms.Panel
        Me.TextBoxSyslogServerIpPort = New System.Windows.Forms.TextBox
        Me.TextBoxSyslogServerIpAddress = New System.Windows.Forms.TextBox
        Me.LabelSyslogServerPort = New System.Windows.Forms.Label
        Me.LabelSyslogServerIp = New System.Windows.Forms.Label
        Me.CheckBoxCommSyslog = New System.Windows.Forms.CheckBox
        Me.CheckBoxSunday = New System.Windows.Forms.CheckBox
        Me.CheckBoxSaturday = New System.Windows.Forms.CheckBox
        Me.CheckBoxFriday = New System.Windows.Forms.CheckBox
        Me.CheckBoxThursday = New System.Windows.Forms.CheckBox
        Me.CheckBoxWednesday = New System.Windows.Forms.CheckBox
        Me.CheckBoxTuesday = New System.Windows.Forms.CheckBox
        Me.CheckBoxMonday = New System.Windows.Forms.CheckBox
        Me.TextBoxDummyForDateCheckboxes = New System.Windows.Forms.TextBox
        Me.DateTimePickerTimeToSend = New System.Windows.Forms.DateTimePicker
        Me.LabelDaysToSend = New System.Windows.Forms.Label
        Me.CheckBoxSendEveryDay = New System.Windows.Forms.CheckBox
        Me.LabelTimeToSend = New System.Windows.Forms.Label
        Me.UserControlThemesSelectorInOptions = New gallelin.pcGuardITThemesSelector.UserControlThemesSelector
        Me.LabelThemeSettings = New System.Windows.Forms.Label
        Me.PictureBoxThemeSettings = New System.Windows.Forms.PictureBox
        Me.ComboBoxMailPictureFormat = New System.Windows.Forms.ComboBox
        Me.LabelEmailPictureFormat = New System.Windows.Forms.Label
        Me.TextBoxPgClientIpAddress = New System.Windows.Forms.TextBox
        Me.LabelPgClientIpAddress = New System.Windows.Forms.Label
        Me.TextBoxPgClientIpPort = New System.Windows.Forms.TextBox
        Me.LabelPgClientIpPort = New System.Windows.Forms.Label
        Me.CheckBoxConsiderUserName = New System.Windows.Forms.CheckBox
        Me.LabelEventLogSettings = New System.Windows.Forms.Label
        Me.PictureBoxEventLogSettings = New System.Windows.Forms.PictureBox
        Me.CheckBoxCommRemoting = New System.Windows.Forms.CheckBox
        Me.CheckBoxCommEmail = New System.Windows.Forms.CheckBox
        Me.LabelOptionsCommSyslogSettings = New System.Windows.Forms.Label
        Me.PictureBoxCommSyslogSettings = New System.Windows.Forms.PictureBox
        Me.TextBoxPgServerIpPort = New System.Windows.Forms.TextBox
        Me.LabelPgServerIpPort = New System.Windows.Forms.Label
        Me.TextBoxPgServerIpAddress = New System.Windows.Forms.TextBox
        Me.LabelPgServerIpAddress = New System.Windows.Forms.Label
        Me.LabelforPgServerInformation = New System.Windows.Forms.Label
        Me.PictureBoxPgServer = New System.Windows.Forms.PictureBox
        Me.TextBoxSmtpAuthPass = New System.Windows.Forms.TextBox
        Me.LabelSmtpPass = New System.Windows.Forms.Label
        Me.TextBoxSmtpAuthUser = New System.Windows.Forms.TextBox
        Me.LabelSmtpUser = New System.Windows.Forms.Label
        Me.CheckBoxSmtpAuth = New System.Windows.Forms.CheckBox
        Me.LabelEmailFormat = New System.Windows.Forms.Label
        Me.ComboBoxMailFormat = New System.Windows.Forms.ComboBox
        Me.TextBoxSmtpServer = New System.Windows.Forms.TextBox
        Me.TextBoxOptEmailFrom = New System.Windows.Forms.TextBox
        Me.LabelSmtpServer = New System.Windows.Forms.Label
        Me.TextBoxOptEmailTo = New System.Windows.Forms.TextBox
        Me.LabelEmailFrom = New System.Windows.Forms.Label
        Me.LabelEmailTo = New System.Windows.Forms.Label
        Me.LabelOptionsMailDescr = New System.Windows.Forms.Label
        Me.PictureBoxSmtpProperties = New System.Windows.Forms.PictureBox
        Me.TextBoxOptPass = New System.Windows.Forms.TextBox
        Me.TextBoxOptEmail = New System.Windows.Forms.TextBox
        Me.LabelOptKeyPass = New System.Windows.Forms.Label
        Me.LabelOptKeyEmail = New System.Windows.Forms.Label
        Me.LabelOptionsKeyDescr = New System.Windows.Forms.Label
        Me.PictureBoxOptionsKeyInfo = New System.Windows.Forms.PictureBox
        Me.PictureBoxOptionsBackground = New System.Windows.Forms.PictureBox
        Me.PanelBottom = New System.Windows.Forms.Panel
        Me.LabelOptionsSave = New gallelin.UserControlLibrary.ImageButton
        Me.PanelOptionsMiddlePart.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelOptionsMiddlePart
        '
        Me.PanelOptionsMiddlePart.AccessibleDescription = resources.GetString("PanelOptionsMiddlePart.AccessibleDescription")
        Me.PanelOptionsMiddlePart.AccessibleName = resources.GetString("PanelOptionsMiddlePart.AccessibleName")
        Me.PanelOptionsMiddlePart.Anchor = CType(resources.GetObject("PanelOptionsMiddlePart.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelOptionsMiddlePart.AutoScroll = CType(resources.GetObject("PanelOptionsMiddlePart.AutoScroll"), Boolean)
        Me.PanelOptionsMiddlePart.AutoScrollMargin = CType(resources.GetObject("PanelOptionsMiddlePart.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelOptionsMiddlePart.AutoScrollMinSize = CType(resources.GetObject("PanelOptionsMiddlePart.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelOptionsMiddlePart.BackgroundImage = CType(resources.GetObject("PanelOptionsMiddlePart.BackgroundImage"), System.Drawing.Image)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxSyslogServerIpPort)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxSyslogServerIpAddress)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelSyslogServerPort)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelSyslogServerIp)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxCommSyslog)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxSunday)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxSaturday)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxFriday)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxThursday)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxWednesday)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxTuesday)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxMonday)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxDummyForDateCheckboxes)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.DateTimePickerTimeToSend)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelDaysToSend)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxSendEveryDay)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelTimeToSend)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.UserControlThemesSelectorInOptions)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelThemeSettings)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.PictureBoxThemeSettings)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.ComboBoxMailPictureFormat)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelEmailPictureFormat)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxPgClientIpAddress)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelPgClientIpAddress)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxPgClientIpPort)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelPgClientIpPort)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxConsiderUserName)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelEventLogSettings)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.PictureBoxEventLogSettings)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxCommRemoting)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxCommEmail)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelOptionsCommSyslogSettings)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.PictureBoxCommSyslogSettings)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxPgServerIpPort)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelPgServerIpPort)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxPgServerIpAddress)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelPgServerIpAddress)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelforPgServerInformation)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.PictureBoxPgServer)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxSmtpAuthPass)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelSmtpPass)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxSmtpAuthUser)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelSmtpUser)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.CheckBoxSmtpAuth)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelEmailFormat)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.ComboBoxMailFormat)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxSmtpServer)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxOptEmailFrom)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelSmtpServer)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxOptEmailTo)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelEmailFrom)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelEmailTo)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelOptionsMailDescr)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.PictureBoxSmtpProperties)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxOptPass)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.TextBoxOptEmail)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelOptKeyPass)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelOptKeyEmail)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.LabelOptionsKeyDescr)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.PictureBoxOptionsKeyInfo)
        Me.PanelOptionsMiddlePart.Controls.Add(Me.PictureBoxOptionsBackground)
        Me.PanelOptionsMiddlePart.Dock = CType(resources.GetObject("PanelOptionsMiddlePart.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelOptionsMiddlePart.Enabled = CType(resources.GetObject("PanelOptionsMiddlePart.Enabled"), Boolean)
        Me.PanelOptionsMiddlePart.Font = CType(resources.GetObject("PanelOptionsMiddlePart.Font"), System.Drawing.Font)
        Me.PanelOptionsMiddlePart.ImeMode = CType(resources.GetObject("PanelOptionsMiddlePart.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelOptionsMiddlePart.Location = CType(resources.GetObject("PanelOptionsMiddlePart.Location"), System.Drawing.Point)
        Me.PanelOptionsMiddlePart.Name = "PanelOptionsMiddlePart"
        Me.PanelOptionsMiddlePart.RightToLeft = CType(resources.GetObject("PanelOptionsMiddlePart.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelOptionsMiddlePart.Size = CType(resources.GetObject("PanelOptionsMiddlePart.Size"), System.Drawing.Size)
        Me.PanelOptionsMiddlePart.TabIndex = CType(resources.GetObject("PanelOptionsMiddlePart.TabIndex"), Integer)
        Me.PanelOptionsMiddlePart.Text = resources.GetString("PanelOptionsMiddlePart.Text")
        Me.PanelOptionsMiddlePart.Visible = CType(resources.GetObject("PanelOptionsMiddlePart.Visible"), Boolean)
        '
        'TextBoxSyslogServerIpPort
        '
        Me.TextBoxSyslogServerIpPort.AccessibleDescription = resources.GetString("TextBoxSyslogServerIpPort.AccessibleDescription")
        Me.TextBoxSyslogServerIpPort.AccessibleName = resources.GetString("TextBoxSyslogServerIpPort.AccessibleName")
        Me.TextBoxSyslogServerIpPort.Anchor = CType(resources.GetObject("TextBoxSyslogServerIpPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSyslogServerIpPort.AutoSize = CType(resources.GetObject("TextBoxSyslogServerIpPort.AutoSize"), Boolean)
        Me.TextBoxSyslogServerIpPort.BackColor = System.Drawing.Color.White
        Me.TextBoxSyslogServerIpPort.BackgroundImage = CType(resources.GetObject("TextBoxSyslogServerIpPort.BackgroundImage"), System.Drawing.Image)
        Me.TextBoxSyslogServerIpPort.Dock = CType(resources.GetObject("TextBoxSyslogServerIpPort.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBoxSyslogServerIpPort.Enabled = CType(resources.GetObject("TextBoxSyslogServerIpPort.Enabled"), Boolean)
        Me.TextBoxSyslogServerIpPort.Font = CType(resources.GetObject("TextBoxSyslogServerIpPort.Font"), System.Drawing.Font)
        Me.TextBoxSyslogServerIpPort.ForeColor = System.Drawing.Color.Black
        Me.TextBoxSyslogServerIpPort.ImeMode = CType(resources.GetObject("TextBoxSyslogServerIpPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBoxSyslogServerIpPort.Location = CType(resources.GetObject("TextBoxSyslogServerIpPort.Location"), System.Drawing.Point)
        Me.TextBoxSyslogServerIpPort.MaxLength = CType(resources.GetObject("TextBoxSyslogServerIpPort.MaxLength"), Integer)
        Me.TextBoxSyslogServerIpPort.Multiline = CType(resources.GetObject("TextBoxSyslogServerIpPort.Multiline"), Boolean)
        Me.TextBoxSyslogServerIpPort.Name = "TextBoxSyslogServerIpPort"
        Me.TextBoxSyslogServerIpPort.PasswordChar = CType(resources.GetObject("TextBoxSyslogServerIpPort.PasswordChar"), Char)
        Me.TextBoxSyslogServerIpPort.RightToLeft = CType(resources.GetObject("TextBoxSyslogServerIpPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBoxSyslogServerIpPort.ScrollBars = CType(resources.GetObject("TextBoxSyslogServerIpPort.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBoxSyslogServerIpPort.Size = CType(resources.GetObject("TextBoxSyslogServerIpPort.Size"), System.Drawing.Size)
        Me.TextBoxSyslogServerIpPort.TabIndex = CType(resources.GetObject("TextBoxSyslogServerIpPort.TabIndex"), Integer)
        Me.TextBoxSyslogServerIpPort.Text = resources.GetString("TextBoxSyslogServerIpPort.Text")
        Me.TextBoxSyslogServerIpPort.TextAlign = CType(resources.GetObject("TextBoxSyslogServerIpPort.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBoxSyslogServerIpPort.Visible = CType(resources.GetObject("TextBoxSyslogServerIpPort.Visible"), Boolean)
        Me.TextBoxSyslogServerIpPort.WordWrap = CType(resources.GetObject("TextBoxSyslogServerIpPort.WordWrap"), Boolean)
        '
        'TextBoxSyslogServerIpAddress
        '
        Me.TextBoxSyslogServerIpAddress.AccessibleDescription = resources.GetString("TextBoxSyslogServerIpAddress.AccessibleDescription")
        Me.TextBoxSyslogServerIpAddress.AccessibleName = resources.GetString("TextBoxSyslogServerIpAddress.AccessibleName")
        Me.TextBoxSyslogServerIpAddress.Anchor = CType(resources.GetObject("TextBoxSyslogServerIpAddress.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSyslogServerIpAddress.AutoSize = CType(resources.GetObject("TextBoxSyslogServerIpAddress.AutoSize"), Boolean)
        Me.TextBoxSyslogServerIpAddress.BackColor = System.Drawing.Color.White
        Me.TextBoxSyslogServerIpAddress.BackgroundImage = CType(resources.GetObject("TextBoxSyslogServerIpAddress.BackgroundImage"), System.Drawing.Image)
        Me.TextBoxSyslogServerIpAddress.Dock = CType(resources.GetObject("TextBoxSyslogServerIpAddress.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBoxSyslogServerIpAddress.Enabled = CType(resources.GetObject("TextBoxSyslogServerIpAddress.Enabled"), Boolean)
        Me.TextBoxSyslogServerIpAddress.Font = CType(resources.GetObject("TextBoxSyslogServerIpAddress.Font"), System.Drawing.Font)
        Me.TextBoxSyslogServerIpAddress.ForeColor = System.Drawing.Color.Black
        Me.TextBoxSyslogServerIpAddress.ImeMode = CType(resources.GetObject("TextBoxSyslogServerIpAddress.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBoxSyslogServerIpAddress.Location = CType(resources.GetObject("TextBoxSyslogServerIpAddress.Location"), System.Drawing.Point)
        Me.TextBoxSyslogServerIpAddress.MaxLength = CType(resources.GetObject("TextBoxSyslogServerIpAddress.MaxLength"), Integer)
        Me.TextBoxSyslogServerIpAddress.Multiline = CType(resources.GetObject("TextBoxSyslogServerIpAddress.Multiline"), Boolean)
        Me.TextBoxSyslogServerIpAddress.Name = "TextBoxSyslogServerIpAddress"
        Me.TextBoxSyslogServerIpAddress.PasswordChar = CType(resources.GetObject("TextBoxSyslogServerIpAddress.PasswordChar"), Char)
        Me.TextBoxSyslogServerIpAddress.RightToLeft = CType(resources.GetObject("TextBoxSyslogServerIpAddress.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBoxSyslogServerIpAddress.ScrollBars = CType(resources.GetObject("TextBoxSyslogServerIpAddress.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBoxSyslogServerIpAddress.Size = CType(resources.GetObject("TextBoxSyslogServerIpAddress.Size"), System.Drawing.Size)
        Me.TextBoxSyslogServerIpAddress.TabIndex = CType(resources.GetObject("TextBoxSyslogServerIpAddress.TabIndex"), Integer)
        Me.TextBoxSyslogServerIpAddress.Text = resources.GetString("TextBoxSyslogServerIpAddress.Text")
        Me.TextBoxSyslogServerIpAddress.TextAlign = CType(resources.GetObject("TextBoxSyslogServerIpAddress.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBoxSyslogServerIpAddress.Visible = CType(resources.GetObject("TextBoxSyslogServerIpAddress.Visible"), Boolean)
        Me.TextBoxSyslogServerIpAddress.WordWrap = CType(resources.GetObject("TextBoxSyslogServerIpAddress.WordWrap"), Boolean)
        '
        'LabelSyslogServerPort
        '
        Me.LabelSyslogServerPort.AccessibleDescription = resources.GetString("LabelSyslogServerPort.AccessibleDescription")
        Me.LabelSyslogServerPort.AccessibleName = resources.GetString("LabelSyslogServerPort.AccessibleName")
        Me.LabelSyslogServerPort.Anchor = CType(resources.GetObject("LabelSyslogServerPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelSyslogServerPort.AutoSize = CType(resources.GetObject("LabelSyslogServerPort.AutoSize"), Boolean)
        Me.LabelSyslogServerPort.Dock = CType(resources.GetObject("LabelSyslogServerPort.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelSyslogServerPort.Enabled = CType(resources.GetObject("LabelSyslogServerPort.Enabled"), Boolean)
        Me.LabelSyslogServerPort.Font = CType(resources.GetObject("LabelSyslogServerPort.Font"), System.Drawing.Font)
        Me.LabelSyslogServerPort.Image = CType(resources.GetObject("LabelSyslogServerPort.Image"), System.Drawing.Image)
        Me.LabelSyslogServerPort.ImageAlign = CType(resources.GetObject("LabelSyslogServerPort.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelSyslogServerPort.ImageIndex = CType(resources.GetObject("LabelSyslogServerPort.ImageIndex"), Integer)
        Me.LabelSyslogServerPort.ImeMode = CType(resources.GetObject("LabelSyslogServerPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelSyslogServerPort.Location = CType(resources.GetObject("LabelSyslogServerPort.Location"), System.Drawing.Point)
        Me.LabelSyslogServerPort.Name = "LabelSyslogServerPort"
        Me.LabelSyslogServerPort.RightToLeft = CType(resources.GetObject("LabelSyslogServerPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelSyslogServerPort.Size = CType(resources.GetObject("LabelSyslogServerPort.Size"), System.Drawing.Size)
        Me.LabelSyslogServerPort.TabIndex = CType(resources.GetObject("LabelSyslogServerPort.TabIndex"), Integer)
        Me.LabelSyslogServerPort.Text = resources.GetString("LabelSyslogServerPort.Text")
        Me.LabelSyslogServerPort.TextAlign = CType(resources.GetObject("LabelSyslogServerPort.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelSyslogServerPort.Visible = CType(resources.GetObject("LabelSyslogServerPort.Visible"), Boolean)
        '
        'LabelSyslogServerIp
        '
        Me.LabelSyslogServerIp.AccessibleDescription = resources.GetString("LabelSyslogServerIp.AccessibleDescription")
        Me.LabelSyslogServerIp.AccessibleName = resources.GetString("LabelSyslogServerIp.AccessibleName")
        Me.LabelSyslogServerIp.Anchor = CType(resources.GetObject("LabelSyslogServerIp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelSyslogServerIp.AutoSize = CType(resources.GetObject("LabelSyslogServerIp.AutoSize"), Boolean)
        Me.LabelSyslogServerIp.Dock = CType(resources.GetObject("LabelSyslogServerIp.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelSyslogServerIp.Enabled = CType(resources.GetObject("LabelSyslogServerIp.Enabled"), Boolean)
        Me.LabelSyslogServerIp.Font = CType(resources.GetObject("LabelSyslogServerIp.Font"), System.Drawing.Font)
        Me.LabelSyslogServerIp.Image = CType(resources.GetObject("LabelSyslogServerIp.Image"), System.Drawing.Image)
        Me.LabelSyslogServerIp.ImageAlign = CType(resources.GetObject("LabelSyslogServerIp.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelSyslogServerIp.ImageIndex = CType(resources.GetObject("LabelSyslogServerIp.ImageIndex"), Integer)
        Me.LabelSyslogServerIp.ImeMode = CType(resources.GetObject("LabelSyslogServerIp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelSyslogServerIp.Location = CType(resources.GetObject("LabelSyslogServerIp.Location"), System.Drawing.Point)
        Me.LabelSyslogServerIp.Name = "LabelSyslogServerIp"
        Me.LabelSyslogServerIp.RightToLeft = CType(resources.GetObject("LabelSyslogServerIp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelSyslogServerIp.Size = CType(resources.GetObject("LabelSyslogServerIp.Size"), System.Drawing.Size)
        Me.LabelSyslogServerIp.TabIndex = CType(resources.GetObject("LabelSyslogServerIp.TabIndex"), Integer)
        Me.LabelSyslogServerIp.Text = resources.GetString("LabelSyslogServerIp.Text")
        Me.LabelSyslogServerIp.TextAlign = CType(resources.GetObject("LabelSyslogServerIp.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelSyslogServerIp.Visible = CType(resources.GetObject("LabelSyslogServerIp.Visible"), Boolean)
        '
        'CheckBoxCommSyslog
        '
        Me.CheckBoxCommSyslog.AccessibleDescription = resources.GetString("CheckBoxCommSyslog.AccessibleDescription")
        Me.CheckBoxCommSyslog.AccessibleName = resources.GetString("CheckBoxCommSyslog.AccessibleName")
        Me.CheckBoxCommSyslog.Anchor = CType(resources.GetObject("CheckBoxCommSyslog.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxCommSyslog.Appearance = CType(resources.GetObject("CheckBoxCommSyslog.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBoxCommSyslog.BackgroundImage = CType(resources.GetObject("CheckBoxCommSyslog.BackgroundImage"), System.Drawing.Image)
        Me.CheckBoxCommSyslog.CheckAlign = CType(resources.GetObject("CheckBoxCommSyslog.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxCommSyslog.Dock = CType(resources.GetObject("CheckBoxCommSyslog.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBoxCommSyslog.Enabled = CType(resources.GetObject("CheckBoxCommSyslog.Enabled"), Boolean)
        Me.CheckBoxCommSyslog.FlatStyle = CType(resources.GetObject("CheckBoxCommSyslog.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBoxCommSyslog.Font = CType(resources.GetObject("CheckBoxCommSyslog.Font"), System.Drawing.Font)
        Me.CheckBoxCommSyslog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBoxCommSyslog.Image = CType(resources.GetObject("CheckBoxCommSyslog.Image"), System.Drawing.Image)
        Me.CheckBoxCommSyslog.ImageAlign = CType(resources.GetObject("CheckBoxCommSyslog.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxCommSyslog.ImageIndex = CType(resources.GetObject("CheckBoxCommSyslog.ImageIndex"), Integer)
        Me.CheckBoxCommSyslog.ImeMode = CType(resources.GetObject("CheckBoxCommSyslog.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBoxCommSyslog.Location = CType(resources.GetObject("CheckBoxCommSyslog.Location"), System.Drawing.Point)
        Me.CheckBoxCommSyslog.Name = "CheckBoxCommSyslog"
        Me.CheckBoxCommSyslog.RightToLeft = CType(resources.GetObject("CheckBoxCommSyslog.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBoxCommSyslog.Size = CType(resources.GetObject("CheckBoxCommSyslog.Size"), System.Drawing.Size)
        Me.CheckBoxCommSyslog.TabIndex = CType(resources.GetObject("CheckBoxCommSyslog.TabIndex"), Integer)
        Me.CheckBoxCommSyslog.Text = resources.GetString("CheckBoxCommSyslog.Text")
        Me.CheckBoxCommSyslog.TextAlign = CType(resources.GetObject("CheckBoxCommSyslog.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxCommSyslog.Visible = CType(resources.GetObject("CheckBoxCommSyslog.Visible"), Boolean)
        '
        'CheckBoxSunday
        '
        Me.CheckBoxSunday.AccessibleDescription = resources.GetString("CheckBoxSunday.AccessibleDescription")
        Me.CheckBoxSunday.AccessibleName = resources.GetString("CheckBoxSunday.AccessibleName")
        Me.CheckBoxSunday.Anchor = CType(resources.GetObject("CheckBoxSunday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxSunday.Appearance = CType(resources.GetObject("CheckBoxSunday.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBoxSunday.BackColor = System.Drawing.Color.White
        Me.CheckBoxSunday.BackgroundImage = CType(resources.GetObject("CheckBoxSunday.BackgroundImage"), System.Drawing.Image)
        Me.CheckBoxSunday.CheckAlign = CType(resources.GetObject("CheckBoxSunday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxSunday.Dock = CType(resources.GetObject("CheckBoxSunday.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBoxSunday.Enabled = CType(resources.GetObject("CheckBoxSunday.Enabled"), Boolean)
        Me.CheckBoxSunday.FlatStyle = CType(resources.GetObject("CheckBoxSunday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBoxSunday.Font = CType(resources.GetObject("CheckBoxSunday.Font"), System.Drawing.Font)
        Me.CheckBoxSunday.Image = CType(resources.GetObject("CheckBoxSunday.Image"), System.Drawing.Image)
        Me.CheckBoxSunday.ImageAlign = CType(resources.GetObject("CheckBoxSunday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxSunday.ImageIndex = CType(resources.GetObject("CheckBoxSunday.ImageIndex"), Integer)
        Me.CheckBoxSunday.ImeMode = CType(resources.GetObject("CheckBoxSunday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBoxSunday.Location = CType(resources.GetObject("CheckBoxSunday.Location"), System.Drawing.Point)
        Me.CheckBoxSunday.Name = "CheckBoxSunday"
        Me.CheckBoxSunday.RightToLeft = CType(resources.GetObject("CheckBoxSunday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBoxSunday.Size = CType(resources.GetObject("CheckBoxSunday.Size"), System.Drawing.Size)
        Me.CheckBoxSunday.TabIndex = CType(resources.GetObject("CheckBoxSunday.TabIndex"), Integer)
        Me.CheckBoxSunday.Text = resources.GetString("CheckBoxSunday.Text")
        Me.CheckBoxSunday.TextAlign = CType(resources.GetObject("CheckBoxSunday.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxSunday.Visible = CType(resources.GetObject("CheckBoxSunday.Visible"), Boolean)
        '
        'CheckBoxSaturday
        '
        Me.CheckBoxSaturday.AccessibleDescription = resources.GetString("CheckBoxSaturday.AccessibleDescription")
        Me.CheckBoxSaturday.AccessibleName = resources.GetString("CheckBoxSaturday.AccessibleName")
        Me.CheckBoxSaturday.Anchor = CType(resources.GetObject("CheckBoxSaturday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxSaturday.Appearance = CType(resources.GetObject("CheckBoxSaturday.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBoxSaturday.BackColor = System.Drawing.Color.White
        Me.CheckBoxSaturday.BackgroundImage = CType(resources.GetObject("CheckBoxSaturday.BackgroundImage"), System.Drawing.Image)
        Me.CheckBoxSaturday.CheckAlign = CType(resources.GetObject("CheckBoxSaturday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxSaturday.Dock = CType(resources.GetObject("CheckBoxSaturday.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBoxSaturday.Enabled = CType(resources.GetObject("CheckBoxSaturday.Enabled"), Boolean)
        Me.CheckBoxSaturday.FlatStyle = CType(resources.GetObject("CheckBoxSaturday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBoxSaturday.Font = CType(resources.GetObject("CheckBoxSaturday.Font"), System.Drawing.Font)
        Me.CheckBoxSaturday.Image = CType(resources.GetObject("CheckBoxSaturday.Image"), System.Drawing.Image)
        Me.CheckBoxSaturday.ImageAlign = CType(resources.GetObject("CheckBoxSaturday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxSaturday.ImageIndex = CType(resources.GetObject("CheckBoxSaturday.ImageIndex"), Integer)
        Me.CheckBoxSaturday.ImeMode = CType(resources.GetObject("CheckBoxSaturday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBoxSaturday.Location = CType(resources.GetObject("CheckBoxSaturday.Location"), System.Drawing.Point)
        Me.CheckBoxSaturday.Name = "CheckBoxSaturday"
        Me.CheckBoxSaturday.RightToLeft = CType(resources.GetObject("CheckBoxSaturday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBoxSaturday.Size = CType(resources.GetObject("CheckBoxSaturday.Size"), System.Drawing.Size)
        Me.CheckBoxSaturday.TabIndex = CType(resources.GetObject("CheckBoxSaturday.TabIndex"), Integer)
        Me.CheckBoxSaturday.Text = resources.GetString("CheckBoxSaturday.Text")
        Me.CheckBoxSaturday.TextAlign = CType(resources.GetObject("CheckBoxSaturday.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxSaturday.Visible = CType(resources.GetObject("CheckBoxSaturday.Visible"), Boolean)
        '
        'CheckBoxFriday
        '
        Me.CheckBoxFriday.AccessibleDescription = resources.GetString("CheckBoxFriday.AccessibleDescription")
        Me.CheckBoxFriday.AccessibleName = resources.GetString("CheckBoxFriday.AccessibleName")
        Me.CheckBoxFriday.Anchor = CType(resources.GetObject("CheckBoxFriday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxFriday.Appearance = CType(resources.GetObject("CheckBoxFriday.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBoxFriday.BackColor = System.Drawing.Color.White
        Me.CheckBoxFriday.BackgroundImage = CType(resources.GetObject("CheckBoxFriday.BackgroundImage"), System.Drawing.Image)
        Me.CheckBoxFriday.CheckAlign = CType(resources.GetObject("CheckBoxFriday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxFriday.Dock = CType(resources.GetObject("CheckBoxFriday.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBoxFriday.Enabled = CType(resources.GetObject("CheckBoxFriday.Enabled"), Boolean)
        Me.CheckBoxFriday.FlatStyle = CType(resources.GetObject("CheckBoxFriday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBoxFriday.Font = CType(resources.GetObject("CheckBoxFriday.Font"), System.Drawing.Font)
        Me.CheckBoxFriday.Image = CType(resources.GetObject("CheckBoxFriday.Image"), System.Drawing.Image)
        Me.CheckBoxFriday.ImageAlign = CType(resources.GetObject("CheckBoxFriday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxFriday.ImageIndex = CType(resources.GetObject("CheckBoxFriday.ImageIndex"), Integer)
        Me.CheckBoxFriday.ImeMode = CType(resources.GetObject("CheckBoxFriday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBoxFriday.Location = CType(resources.GetObject("CheckBoxFriday.Location"), System.Drawing.Point)
        Me.CheckBoxFriday.Name = "CheckBoxFriday"
        Me.CheckBoxFriday.RightToLeft = CType(resources.GetObject("CheckBoxFriday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBoxFriday.Size = CType(resources.GetObject("CheckBoxFriday.Size"), System.Drawing.Size)
        Me.CheckBoxFriday.TabIndex = CType(resources.GetObject("CheckBoxFriday.TabIndex"), Integer)
        Me.CheckBoxFriday.Text = resources.GetString("CheckBoxFriday.Text")
        Me.CheckBoxFriday.TextAlign = CType(resources.GetObject("CheckBoxFriday.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxFriday.Visible = CType(resources.GetObject("CheckBoxFriday.Visible"), Boolean)
        '
        'CheckBoxThursday
        '
        Me.CheckBoxThursday.AccessibleDescription = resources.GetString("CheckBoxThursday.AccessibleDescription")
        Me.CheckBoxThursday.AccessibleName = resources.GetString("CheckBoxThursday.AccessibleName")
        Me.CheckBoxThursday.Anchor = CType(resources.GetObject("CheckBoxThursday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxThursday.Appearance = CType(resources.GetObject("CheckBoxThursday.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBoxThursday.BackColor = System.Drawing.Color.White
        Me.CheckBoxThursday.BackgroundImage = CType(resources.GetObject("CheckBoxThursday.BackgroundImage"), System.Drawing.Image)
        Me.CheckBoxThursday.CheckAlign = CType(resources.GetObject("CheckBoxThursday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxThursday.Dock = CType(resources.GetObject("CheckBoxThursday.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBoxThursday.Enabled = CType(resources.GetObject("CheckBoxThursday.Enabled"), Boolean)
        Me.CheckBoxThursday.FlatStyle = CType(resources.GetObject("CheckBoxThursday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBoxThursday.Font = CType(resources.GetObject("CheckBoxThursday.Font"), System.Drawing.Font)
        Me.CheckBoxThursday.Image = CType(resources.GetObject("CheckBoxThursday.Image"), System.Drawing.Image)
        Me.CheckBoxThursday.ImageAlign = CType(resources.GetObject("CheckBoxThursday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxThursday.ImageIndex = CType(resources.GetObject("CheckBoxThursday.ImageIndex"), Integer)
        Me.CheckBoxThursday.ImeMode = CType(resources.GetObject("CheckBoxThursday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBoxThursday.Location = CType(resources.GetObject("CheckBoxThursday.Location"), System.Drawing.Point)
        Me.CheckBoxThursday.Name = "CheckBoxThursday"
        Me.CheckBoxThursday.RightToLeft = CType(resources.GetObject("CheckBoxThursday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBoxThursday.Size = CType(resources.GetObject("CheckBoxThursday.Size"), System.Drawing.Size)
        Me.CheckBoxThursday.TabIndex = CType(resources.GetObject("CheckBoxThursday.TabIndex"), Integer)
        Me.CheckBoxThursday.Text = resources.GetString("CheckBoxThursday.Text")
        Me.CheckBoxThursday.TextAlign = CType(resources.GetObject("CheckBoxThursday.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxThursday.Visible = CType(resources.GetObject("CheckBoxThursday.Visible"), Boolean)
        '
        'CheckBoxWednesday
        '
        Me.CheckBoxWednesday.AccessibleDescription = resources.GetString("CheckBoxWednesday.AccessibleDescription")
        Me.CheckBoxWednesday.AccessibleName = resources.GetString("CheckBoxWednesday.AccessibleName")
        Me.CheckBoxWednesday.Anchor = CType(resources.GetObject("CheckBoxWednesday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxWednesday.Appearance = CType(resources.GetObject("CheckBoxWednesday.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBoxWednesday.BackColor = System.Drawing.Color.White
        Me.CheckBoxWednesday.BackgroundImage = CType(resources.GetObject("CheckBoxWednesday.BackgroundImage"), System.Drawing.Image)
        Me.CheckBoxWednesday.CheckAlign = CType(resources.GetObject("CheckBoxWednesday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxWednesday.Dock = CType(resources.GetObject("CheckBoxWednesday.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBoxWednesday.Enabled = CType(resources.GetObject("CheckBoxWednesday.Enabled"), Boolean)
        Me.CheckBoxWednesday.FlatStyle = CType(resources.GetObject("CheckBoxWednesday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBoxWednesday.Font = CType(resources.GetObject("CheckBoxWednesday.Font"), System.Drawing.Font)
        Me.CheckBoxWednesday.Image = CType(resources.GetObject("CheckBoxWednesday.Image"), System.Drawing.Image)
        Me.CheckBoxWednesday.ImageAlign = CType(resources.GetObject("CheckBoxWednesday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxWednesday.ImageIndex = CType(resources.GetObject("CheckBoxWednesday.ImageIndex"), Integer)
        Me.CheckBoxWednesday.ImeMode = CType(resources.GetObject("CheckBoxWednesday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBoxWednesday.Location = CType(resources.GetObject("CheckBoxWednesday.Location"), System.Drawing.Point)
        Me.CheckBoxWednesday.Name = "CheckBoxWednesday"
        Me.CheckBoxWednesday.RightToLeft = CType(resources.GetObject("CheckBoxWednesday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBoxWednesday.Size = CType(resources.GetObject("CheckBoxWednesday.Size"), System.Drawing.Size)
        Me.CheckBoxWednesday.TabIndex = CType(resources.GetObject("CheckBoxWednesday.TabIndex"), Integer)
        Me.CheckBoxWednesday.Text = resources.GetString("CheckBoxWednesday.Text")
        Me.CheckBoxWednesday.TextAlign = CType(resources.GetObject("CheckBoxWednesday.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxWednesday.Visible = CType(resources.GetObject("CheckBoxWednesday.Visible"), Boolean)
        '
        'CheckBoxTuesday
        '
        Me.CheckBoxTuesday.AccessibleDescription = resources.GetString("CheckBoxTuesday.AccessibleDescription")
        Me.CheckBoxTuesday.AccessibleName = resources.GetString("CheckBoxTuesday.AccessibleName")
        Me.CheckBoxTuesday.Anchor = CType(resources.GetObject("CheckBoxTuesday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxTuesday.Appearance = CType(resources.GetObject("CheckBoxTuesday.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBoxTuesday.BackColor = System.Drawing.Color.White
        Me.CheckBoxTuesday.BackgroundImage = CType(resources.GetObject("CheckBoxTuesday.BackgroundImage"), System.Drawing.Image)
        Me.CheckBoxTuesday.CheckAlign = CType(resources.GetObject("CheckBoxTuesday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxTuesday.Dock = CType(resources.GetObject("CheckBoxTuesday.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBoxTuesday.Enabled = CType(resources.GetObject("CheckBoxTuesday.Enabled"), Boolean)
        Me.CheckBoxTuesday.FlatStyle = CType(resources.GetObject("CheckBoxTuesday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBoxTuesday.Font = CType(resources.GetObject("CheckBoxTuesday.Font"), System.Drawing.Font)
        InitializeScheduleThemeAndClientControls()
        InitializeEventLogAndServerControls()
        InitializeMailControls()
        InitializeKeyInfoAndSaveControls()
    End Sub

End Class
