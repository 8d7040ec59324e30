Imports gallelin.UserControlLibrary

Partial Public Class UserControlClientOptions
    Inherits UserControlLibrary.UserControlTemplate

    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeScheduleThemeAndClientControls()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlClientOptions))
        '
        'CheckBoxTuesday
        '
        Me.CheckBoxTuesday.Image = CType(resources.GetObject("CheckBoxTuesday.Image"), System.Drawing.Image)
        Me.CheckBoxTuesday.ImageAlign = CType(resources.GetObject("CheckBoxTuesday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxTuesday.ImageIndex = CType(resources.GetObject("CheckBoxTuesday.ImageIndex"), Integer)
        Me.CheckBoxTuesday.ImeMode = CType(resources.GetObject("CheckBoxTuesday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBoxTuesday.Location = CType(resources.GetObject("CheckBoxTuesday.Location"), System.Drawing.Point)
        Me.CheckBoxTuesday.Name = "CheckBoxTuesday"
        Me.CheckBoxTuesday.RightToLeft = CType(resources.GetObject("CheckBoxTuesday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBoxTuesday.Size = CType(resources.GetObject("CheckBoxTuesday.Size"), System.Drawing.Size)
        Me.CheckBoxTuesday.TabIndex = CType(resources.GetObject("CheckBoxTuesday.TabIndex"), Integer)
        Me.CheckBoxTuesday.Text = resources.GetString("CheckBoxTuesday.Text")
        Me.CheckBoxTuesday.TextAlign = CType(resources.GetObject("CheckBoxTuesday.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxTuesday.Visible = CType(resources.GetObject("CheckBoxTuesday.Visible"), Boolean)
        '
        'CheckBoxMonday
        '
        Me.CheckBoxMonday.AccessibleDescription = resources.GetString("CheckBoxMonday.AccessibleDescription")
        Me.CheckBoxMonday.AccessibleName = resources.GetString("CheckBoxMonday.AccessibleName")
        Me.CheckBoxMonday.Anchor = CType(resources.GetObject("CheckBoxMonday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxMonday.Appearance = CType(resources.GetObject("CheckBoxMonday.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBoxMonday.BackColor = System.Drawing.Color.White
        Me.CheckBoxMonday.BackgroundImage = CType(resources.GetObject("CheckBoxMonday.BackgroundImage"), System.Drawing.Image)
        Me.CheckBoxMonday.CheckAlign = CType(resources.GetObject("CheckBoxMonday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxMonday.Dock = CType(resources.GetObject("CheckBoxMonday.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBoxMonday.Enabled = CType(resources.GetObject("CheckBoxMonday.Enabled"), Boolean)
        Me.CheckBoxMonday.FlatStyle = CType(resources.GetObject("CheckBoxMonday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBoxMonday.Font = CType(resources.GetObject("CheckBoxMonday.Font"), System.Drawing.Font)
        Me.CheckBoxMonday.Image = CType(resources.GetObject("CheckBoxMonday.Image"), System.Drawing.Image)
        Me.CheckBoxMonday.ImageAlign = CType(resources.GetObject("CheckBoxMonday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxMonday.ImageIndex = CType(resources.GetObject("CheckBoxMonday.ImageIndex"), Integer)
        Me.CheckBoxMonday.ImeMode = CType(resources.GetObject("CheckBoxMonday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBoxMonday.Location = CType(resources.GetObject("CheckBoxMonday.Location"), System.Drawing.Point)
        Me.CheckBoxMonday.Name = "CheckBoxMonday"
        Me.CheckBoxMonday.RightToLeft = CType(resources.GetObject("CheckBoxMonday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBoxMonday.Size = CType(resources.GetObject("CheckBoxMonday.Size"), System.Drawing.Size)
        Me.CheckBoxMonday.TabIndex = CType(resources.GetObject("CheckBoxMonday.TabIndex"), Integer)
        Me.CheckBoxMonday.Text = resources.GetString("CheckBoxMonday.Text")
        Me.CheckBoxMonday.TextAlign = CType(resources.GetObject("CheckBoxMonday.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxMonday.Visible = CType(resources.GetObject("CheckBoxMonday.Visible"), Boolean)
        '
        'TextBoxDummyForDateCheckboxes
        '
        Me.TextBoxDummyForDateCheckboxes.AccessibleDescription = resources.GetString("TextBoxDummyForDateCheckboxes.AccessibleDescription")
        Me.TextBoxDummyForDateCheckboxes.AccessibleName = resources.GetString("TextBoxDummyForDateCheckboxes.AccessibleName")
        Me.TextBoxDummyForDateCheckboxes.Anchor = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBoxDummyForDateCheckboxes.AutoSize = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.AutoSize"), Boolean)
        Me.TextBoxDummyForDateCheckboxes.BackColor = System.Drawing.Color.White
        Me.TextBoxDummyForDateCheckboxes.BackgroundImage = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.BackgroundImage"), System.Drawing.Image)
        Me.TextBoxDummyForDateCheckboxes.Dock = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBoxDummyForDateCheckboxes.Enabled = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.Enabled"), Boolean)
        Me.TextBoxDummyForDateCheckboxes.Font = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.Font"), System.Drawing.Font)
        Me.TextBoxDummyForDateCheckboxes.ForeColor = System.Drawing.Color.Black
        Me.TextBoxDummyForDateCheckboxes.ImeMode = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBoxDummyForDateCheckboxes.Location = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.Location"), System.Drawing.Point)
        Me.TextBoxDummyForDateCheckboxes.MaxLength = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.MaxLength"), Integer)
        Me.TextBoxDummyForDateCheckboxes.Multiline = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.Multiline"), Boolean)
        Me.TextBoxDummyForDateCheckboxes.Name = "TextBoxDummyForDateCheckboxes"
        Me.TextBoxDummyForDateCheckboxes.PasswordChar = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.PasswordChar"), Char)
        Me.TextBoxDummyForDateCheckboxes.RightToLeft = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBoxDummyForDateCheckboxes.ScrollBars = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBoxDummyForDateCheckboxes.Size = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.Size"), System.Drawing.Size)
        Me.TextBoxDummyForDateCheckboxes.TabIndex = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.TabIndex"), Integer)
        Me.TextBoxDummyForDateCheckboxes.Text = resources.GetString("TextBoxDummyForDateCheckboxes.Text")
        Me.TextBoxDummyForDateCheckboxes.TextAlign = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBoxDummyForDateCheckboxes.Visible = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.Visible"), Boolean)
        Me.TextBoxDummyForDateCheckboxes.WordWrap = CType(resources.GetObject("TextBoxDummyForDateCheckboxes.WordWrap"), Boolean)
        '
        'DateTimePickerTimeToSend
        '
        Me.DateTimePickerTimeToSend.AccessibleDescription = resources.GetString("DateTimePickerTimeToSend.AccessibleDescription")
        Me.DateTimePickerTimeToSend.AccessibleName = resources.GetString("DateTimePickerTimeToSend.AccessibleName")
        Me.DateTimePickerTimeToSend.Anchor = CType(resources.GetObject("DateTimePickerTimeToSend.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DateTimePickerTimeToSend.BackgroundImage = CType(resources.GetObject("DateTimePickerTimeToSend.BackgroundImage"), System.Drawing.Image)
        Me.DateTimePickerTimeToSend.CalendarFont = CType(resources.GetObject("DateTimePickerTimeToSend.CalendarFont"), System.Drawing.Font)
        Me.DateTimePickerTimeToSend.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DateTimePickerTimeToSend.Checked = False
        Me.DateTimePickerTimeToSend.CustomFormat = "HH:MM"
        Me.DateTimePickerTimeToSend.Dock = CType(resources.GetObject("DateTimePickerTimeToSend.Dock"), System.Windows.Forms.DockStyle)
        Me.DateTimePickerTimeToSend.DropDownAlign = CType(resources.GetObject("DateTimePickerTimeToSend.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.DateTimePickerTimeToSend.Enabled = CType(resources.GetObject("DateTimePickerTimeToSend.Enabled"), Boolean)
        Me.DateTimePickerTimeToSend.Font = CType(resources.GetObject("DateTimePickerTimeToSend.Font"), System.Drawing.Font)
        Me.DateTimePickerTimeToSend.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePickerTimeToSend.ImeMode = CType(resources.GetObject("DateTimePickerTimeToSend.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DateTimePickerTimeToSend.Location = CType(resources.GetObject("DateTimePickerTimeToSend.Location"), System.Drawing.Point)
        Me.DateTimePickerTimeToSend.Name = "DateTimePickerTimeToSend"
        Me.DateTimePickerTimeToSend.RightToLeft = CType(resources.GetObject("DateTimePickerTimeToSend.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DateTimePickerTimeToSend.ShowUpDown = True
        Me.DateTimePickerTimeToSend.Size = CType(resources.GetObject("DateTimePickerTimeToSend.Size"), System.Drawing.Size)
        Me.DateTimePickerTimeToSend.TabIndex = CType(resources.GetObject("DateTimePickerTimeToSend.TabIndex"), Integer)
        Me.DateTimePickerTimeToSend.Visible = CType(resources.GetObject("DateTimePickerTimeToSend.Visible"), Boolean)
        '
        'LabelDaysToSend
        '
        Me.LabelDaysToSend.AccessibleDescription = resources.GetString("LabelDaysToSend.AccessibleDescription")
        Me.LabelDaysToSend.AccessibleName = resources.GetString("LabelDaysToSend.AccessibleName")
        Me.LabelDaysToSend.Anchor = CType(resources.GetObject("LabelDaysToSend.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelDaysToSend.AutoSize = CType(resources.GetObject("LabelDaysToSend.AutoSize"), Boolean)
        Me.LabelDaysToSend.Dock = CType(resources.GetObject("LabelDaysToSend.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelDaysToSend.Enabled = CType(resources.GetObject("LabelDaysToSend.Enabled"), Boolean)
        Me.LabelDaysToSend.Font = CType(resources.GetObject("LabelDaysToSend.Font"), System.Drawing.Font)
        Me.LabelDaysToSend.Image = CType(resources.GetObject("LabelDaysToSend.Image"), System.Drawing.Image)
        Me.LabelDaysToSend.ImageAlign = CType(resources.GetObject("LabelDaysToSend.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelDaysToSend.ImageIndex = CType(resources.GetObject("LabelDaysToSend.ImageIndex"), Integer)
        Me.LabelDaysToSend.ImeMode = CType(resources.GetObject("LabelDaysToSend.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelDaysToSend.Location = CType(resources.GetObject("LabelDaysToSend.Location"), System.Drawing.Point)
        Me.LabelDaysToSend.Name = "LabelDaysToSend"
        Me.LabelDaysToSend.RightToLeft = CType(resources.GetObject("LabelDaysToSend.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelDaysToSend.Size = CType(resources.GetObject("LabelDaysToSend.Size"), System.Drawing.Size)
        Me.LabelDaysToSend.TabIndex = CType(resources.GetObject("LabelDaysToSend.TabIndex"), Integer)
        Me.LabelDaysToSend.Text = resources.GetString("LabelDaysToSend.Text")
        Me.LabelDaysToSend.TextAlign = CType(resources.GetObject("LabelDaysToSend.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelDaysToSend.Visible = CType(resources.GetObject("LabelDaysToSend.Visible"), Boolean)
        '
        'CheckBoxSendEveryDay
        '
        Me.CheckBoxSendEveryDay.AccessibleDescription = resources.GetString("CheckBoxSendEveryDay.AccessibleDescription")
        Me.CheckBoxSendEveryDay.AccessibleName = resources.GetString("CheckBoxSendEveryDay.AccessibleName")
        Me.CheckBoxSendEveryDay.Anchor = CType(resources.GetObject("CheckBoxSendEveryDay.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxSendEveryDay.Appearance = CType(resources.GetObject("CheckBoxSendEveryDay.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBoxSendEveryDay.BackgroundImage = CType(resources.GetObject("CheckBoxSendEveryDay.BackgroundImage"), System.Drawing.Image)
        Me.CheckBoxSendEveryDay.CheckAlign = CType(resources.GetObject("CheckBoxSendEveryDay.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxSendEveryDay.Dock = CType(resources.GetObject("CheckBoxSendEveryDay.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBoxSendEveryDay.Enabled = CType(resources.GetObject("CheckBoxSendEveryDay.Enabled"), Boolean)
        Me.CheckBoxSendEveryDay.FlatStyle = CType(resources.GetObject("CheckBoxSendEveryDay.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBoxSendEveryDay.Font = CType(resources.GetObject("CheckBoxSendEveryDay.Font"), System.Drawing.Font)
        Me.CheckBoxSendEveryDay.Image = CType(resources.GetObject("CheckBoxSendEveryDay.Image"), System.Drawing.Image)
        Me.CheckBoxSendEveryDay.ImageAlign = CType(resources.GetObject("CheckBoxSendEveryDay.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxSendEveryDay.ImageIndex = CType(resources.GetObject("CheckBoxSendEveryDay.ImageIndex"), Integer)
        Me.CheckBoxSendEveryDay.ImeMode = CType(resources.GetObject("CheckBoxSendEveryDay.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBoxSendEveryDay.Location = CType(resources.GetObject("CheckBoxSendEveryDay.Location"), System.Drawing.Point)
        Me.CheckBoxSendEveryDay.Name = "CheckBoxSendEveryDay"
        Me.CheckBoxSendEveryDay.RightToLeft = CType(resources.GetObject("CheckBoxSendEveryDay.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBoxSendEveryDay.Size = CType(resources.GetObject("CheckBoxSendEveryDay.Size"), System.Drawing.Size)
        Me.CheckBoxSendEveryDay.TabIndex = CType(resources.GetObject("CheckBoxSendEveryDay.TabIndex"), Integer)
        Me.CheckBoxSendEveryDay.Text = resources.GetString("CheckBoxSendEveryDay.Text")
        Me.CheckBoxSendEveryDay.TextAlign = CType(resources.GetObject("CheckBoxSendEveryDay.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBoxSendEveryDay.Visible = CType(resources.GetObject("CheckBoxSendEveryDay.Visible"), Boolean)
        '
        'LabelTimeToSend
        '
        Me.LabelTimeToSend.AccessibleDescription = resources.GetString("LabelTimeToSend.AccessibleDescription")
        Me.LabelTimeToSend.AccessibleName = resources.GetString("LabelTimeToSend.AccessibleName")
        Me.LabelTimeToSend.Anchor = CType(resources.GetObject("LabelTimeToSend.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelTimeToSend.AutoSize = CType(resources.GetObject("LabelTimeToSend.AutoSize"), Boolean)
        Me.LabelTimeToSend.Dock = CType(resources.GetObject("LabelTimeToSend.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelTimeToSend.Enabled = CType(resources.GetObject("LabelTimeToSend.Enabled"), Boolean)
        Me.LabelTimeToSend.Font = CType(resources.GetObject("LabelTimeToSend.Font"), System.Drawing.Font)
        Me.LabelTimeToSend.Image = CType(resources.GetObject("LabelTimeToSend.Image"), System.Drawing.Image)
        Me.LabelTimeToSend.ImageAlign = CType(resources.GetObject("LabelTimeToSend.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelTimeToSend.ImageIndex = CType(resources.GetObject("LabelTimeToSend.ImageIndex"), Integer)
        Me.LabelTimeToSend.ImeMode = CType(resources.GetObject("LabelTimeToSend.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelTimeToSend.Location = CType(resources.GetObject("LabelTimeToSend.Location"), System.Drawing.Point)
        Me.LabelTimeToSend.Name = "LabelTimeToSend"
        Me.LabelTimeToSend.RightToLeft = CType(resources.GetObject("LabelTimeToSend.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelTimeToSend.Size = CType(resources.GetObject("LabelTimeToSend.Size"), System.Drawing.Size)
        Me.LabelTimeToSend.TabIndex = CType(resources.GetObject("LabelTimeToSend.TabIndex"), Integer)
        Me.LabelTimeToSend.Text = resources.GetString("LabelTimeToSend.Text")
        Me.LabelTimeToSend.TextAlign = CType(resources.GetObject("LabelTimeToSend.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelTimeToSend.Visible = CType(resources.GetObject("LabelTimeToSend.Visible"), Boolean)
        '
        'UserControlThemesSelectorInOptions
        '
        Me.UserControlThemesSelectorInOptions.AccessibleDescription = resources.GetString("UserControlThemesSelectorInOptions.AccessibleDescription")
        Me.UserControlThemesSelectorInOptions.AccessibleName = resources.GetString("UserControlThemesSelectorInOptions.AccessibleName")
        Me.UserControlThemesSelectorInOptions.Anchor = CType(resources.GetObject("UserControlThemesSelectorInOptions.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.UserControlThemesSelectorInOptions.AutoScroll = CType(resources.GetObject("UserControlThemesSelectorInOptions.AutoScroll"), Boolean)
        Me.UserControlThemesSelectorInOptions.AutoScrollMargin = CType(resources.GetObject("UserControlThemesSelectorInOptions.AutoScrollMargin"), System.Drawing.Size)
        Me.UserControlThemesSelectorInOptions.AutoScrollMinSize = CType(resources.GetObject("UserControlThemesSelectorInOptions.AutoScrollMinSize"), System.Drawing.Size)
        Me.UserControlThemesSelectorInOptions.BackgroundImage = CType(resources.GetObject("UserControlThemesSelectorInOptions.BackgroundImage"), System.Drawing.Image)
        Me.UserControlThemesSelectorInOptions.Description = resources.GetString("UserControlThemesSelectorInOptions.Description")
        Me.UserControlThemesSelectorInOptions.DisplayName = resources.GetString("UserControlThemesSelectorInOptions.DisplayName")
        Me.UserControlThemesSelectorInOptions.Dock = CType(resources.GetObject("UserControlThemesSelectorInOptions.Dock"), System.Windows.Forms.DockStyle)
        Me.UserControlThemesSelectorInOptions.Enabled = CType(resources.GetObject("UserControlThemesSelectorInOptions.Enabled"), Boolean)
        Me.UserControlThemesSelectorInOptions.Font = CType(resources.GetObject("UserControlThemesSelectorInOptions.Font"), System.Drawing.Font)
        Me.UserControlThemesSelectorInOptions.ImeMode = CType(resources.GetObject("UserControlThemesSelectorInOptions.ImeMode"), System.Windows.Forms.ImeMode)
        Me.UserControlThemesSelectorInOptions.Location = CType(resources.GetObject("UserControlThemesSelectorInOptions.Location"), System.Drawing.Point)
        Me.UserControlThemesSelectorInOptions.ModuleLicenseInformation = CType(resources.GetObject("UserControlThemesSelectorInOptions.ModuleLicenseInformation"), gallelin.LicInfo.ClassLicenseInfo)
        Me.UserControlThemesSelectorInOptions.Name = "UserControlThemesSelectorInOptions"
        Me.UserControlThemesSelectorInOptions.RightToLeft = CType(resources.GetObject("UserControlThemesSelectorInOptions.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.UserControlThemesSelectorInOptions.Size = CType(resources.GetObject("UserControlThemesSelectorInOptions.Size"), System.Drawing.Size)
        Me.UserControlThemesSelectorInOptions.TabIndex = CType(resources.GetObject("UserControlThemesSelectorInOptions.TabIndex"), Integer)
        Me.UserControlThemesSelectorInOptions.Version = ""
        Me.UserControlThemesSelectorInOptions.Visible = CType(resources.GetObject("UserControlThemesSelectorInOptions.Visible"), Boolean)
        '
        'LabelThemeSettings
        '
        Me.LabelThemeSettings.AccessibleDescription = resources.GetString("LabelThemeSettings.AccessibleDescription")
        Me.LabelThemeSettings.AccessibleName = resources.GetString("LabelThemeSettings.AccessibleName")
        Me.LabelThemeSettings.Anchor = CType(resources.GetObject("LabelThemeSettings.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelThemeSettings.AutoSize = CType(resources.GetObject("LabelThemeSettings.AutoSize"), Boolean)
        Me.LabelThemeSettings.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LabelThemeSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelThemeSettings.Dock = CType(resources.GetObject("LabelThemeSettings.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelThemeSettings.Enabled = CType(resources.GetObject("LabelThemeSettings.Enabled"), Boolean)
        Me.LabelThemeSettings.Font = CType(resources.GetObject("LabelThemeSettings.Font"), System.Drawing.Font)
        Me.LabelThemeSettings.ForeColor = System.Drawing.Color.Black
        Me.LabelThemeSettings.Image = CType(resources.GetObject("LabelThemeSettings.Image"), System.Drawing.Image)
        Me.LabelThemeSettings.ImageAlign = CType(resources.GetObject("LabelThemeSettings.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelThemeSettings.ImageIndex = CType(resources.GetObject("LabelThemeSettings.ImageIndex"), Integer)
        Me.LabelThemeSettings.ImeMode = CType(resources.GetObject("LabelThemeSettings.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelThemeSettings.Location = CType(resources.GetObject("LabelThemeSettings.Location"), System.Drawing.Point)
        Me.LabelThemeSettings.Name = "LabelThemeSettings"
        Me.LabelThemeSettings.RightToLeft = CType(resources.GetObject("LabelThemeSettings.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelThemeSettings.Size = CType(resources.GetObject("LabelThemeSettings.Size"), System.Drawing.Size)
        Me.LabelThemeSettings.TabIndex = CType(resources.GetObject("LabelThemeSettings.TabIndex"), Integer)
        Me.LabelThemeSettings.Text = resources.GetString("LabelThemeSettings.Text")
        Me.LabelThemeSettings.TextAlign = CType(resources.GetObject("LabelThemeSettings.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelThemeSettings.Visible = CType(resources.GetObject("LabelThemeSettings.Visible"), Boolean)
        '
        'PictureBoxThemeSettings
        '
        Me.PictureBoxThemeSettings.AccessibleDescription = resources.GetString("PictureBoxThemeSettings.AccessibleDescription")
        Me.PictureBoxThemeSettings.AccessibleName = resources.GetString("PictureBoxThemeSettings.AccessibleName")
        Me.PictureBoxThemeSettings.Anchor = CType(resources.GetObject("PictureBoxThemeSettings.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxThemeSettings.BackgroundImage = CType(resources.GetObject("PictureBoxThemeSettings.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxThemeSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxThemeSettings.Dock = CType(resources.GetObject("PictureBoxThemeSettings.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxThemeSettings.Enabled = CType(resources.GetObject("PictureBoxThemeSettings.Enabled"), Boolean)
        Me.PictureBoxThemeSettings.Font = CType(resources.GetObject("PictureBoxThemeSettings.Font"), System.Drawing.Font)
        Me.PictureBoxThemeSettings.Image = CType(resources.GetObject("PictureBoxThemeSettings.Image"), System.Drawing.Image)
        Me.PictureBoxThemeSettings.ImeMode = CType(resources.GetObject("PictureBoxThemeSettings.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxThemeSettings.Location = CType(resources.GetObject("PictureBoxThemeSettings.Location"), System.Drawing.Point)
        Me.PictureBoxThemeSettings.Name = "PictureBoxThemeSettings"
        Me.PictureBoxThemeSettings.RightToLeft = CType(resources.GetObject("PictureBoxThemeSettings.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxThemeSettings.Size = CType(resources.GetObject("PictureBoxThemeSettings.Size"), System.Drawing.Size)
        Me.PictureBoxThemeSettings.SizeMode = CType(resources.GetObject("PictureBoxThemeSettings.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxThemeSettings.TabIndex = CType(resources.GetObject("PictureBoxThemeSettings.TabIndex"), Integer)
        Me.PictureBoxThemeSettings.TabStop = False
        Me.PictureBoxThemeSettings.Text = resources.GetString("PictureBoxThemeSettings.Text")
        Me.PictureBoxThemeSettings.Visible = CType(resources.GetObject("PictureBoxThemeSettings.Visible"), Boolean)
        '
        'ComboBoxMailPictureFormat
        '
        Me.ComboBoxMailPictureFormat.AccessibleDescription = resources.GetString("ComboBoxMailPictureFormat.AccessibleDescription")
        Me.ComboBoxMailPictureFormat.AccessibleName = resources.GetString("ComboBoxMailPictureFormat.AccessibleName")
        Me.ComboBoxMailPictureFormat.Anchor = CType(resources.GetObject("ComboBoxMailPictureFormat.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxMailPictureFormat.BackColor = System.Drawing.Color.White
        Me.ComboBoxMailPictureFormat.BackgroundImage = CType(resources.GetObject("ComboBoxMailPictureFormat.BackgroundImage"), System.Drawing.Image)
        Me.ComboBoxMailPictureFormat.Dock = CType(resources.GetObject("ComboBoxMailPictureFormat.Dock"), System.Windows.Forms.DockStyle)
        Me.ComboBoxMailPictureFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMailPictureFormat.Enabled = CType(resources.GetObject("ComboBoxMailPictureFormat.Enabled"), Boolean)
        Me.ComboBoxMailPictureFormat.Font = CType(resources.GetObject("ComboBoxMailPictureFormat.Font"), System.Drawing.Font)
        Me.ComboBoxMailPictureFormat.ImeMode = CType(resources.GetObject("ComboBoxMailPictureFormat.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ComboBoxMailPictureFormat.IntegralHeight = CType(resources.GetObject("ComboBoxMailPictureFormat.IntegralHeight"), Boolean)
        Me.ComboBoxMailPictureFormat.ItemHeight = CType(resources.GetObject("ComboBoxMailPictureFormat.ItemHeight"), Integer)
        Me.ComboBoxMailPictureFormat.Items.AddRange(New Object() {resources.GetString("ComboBoxMailPictureFormat.Items"), resources.GetString("ComboBoxMailPictureFormat.Items1")})
        Me.ComboBoxMailPictureFormat.Location = CType(resources.GetObject("ComboBoxMailPictureFormat.Location"), System.Drawing.Point)
        Me.ComboBoxMailPictureFormat.MaxDropDownItems = CType(resources.GetObject("ComboBoxMailPictureFormat.MaxDropDownItems"), Integer)
        Me.ComboBoxMailPictureFormat.MaxLength = CType(resources.GetObject("ComboBoxMailPictureFormat.MaxLength"), Integer)
        Me.ComboBoxMailPictureFormat.Name = "ComboBoxMailPictureFormat"
        Me.ComboBoxMailPictureFormat.RightToLeft = CType(resources.GetObject("ComboBoxMailPictureFormat.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ComboBoxMailPictureFormat.Size = CType(resources.GetObject("ComboBoxMailPictureFormat.Size"), System.Drawing.Size)
        Me.ComboBoxMailPictureFormat.TabIndex = CType(resources.GetObject("ComboBoxMailPictureFormat.TabIndex"), Integer)
        Me.ComboBoxMailPictureFormat.Text = resources.GetString("ComboBoxMailPictureFormat.Text")
        Me.ComboBoxMailPictureFormat.Visible = CType(resources.GetObject("ComboBoxMailPictureFormat.Visible"), Boolean)
        '
        'LabelEmailPictureFormat
        '
        Me.LabelEmailPictureFormat.AccessibleDescription = resources.GetString("LabelEmailPictureFormat.AccessibleDescription")
        Me.LabelEmailPictureFormat.AccessibleName = resources.GetString("LabelEmailPictureFormat.AccessibleName")
        Me.LabelEmailPictureFormat.Anchor = CType(resources.GetObject("LabelEmailPictureFormat.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelEmailPictureFormat.AutoSize = CType(resources.GetObject("LabelEmailPictureFormat.AutoSize"), Boolean)
        Me.LabelEmailPictureFormat.Dock = CType(resources.GetObject("LabelEmailPictureFormat.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelEmailPictureFormat.Enabled = CType(resources.GetObject("LabelEmailPictureFormat.Enabled"), Boolean)
        Me.LabelEmailPictureFormat.Font = CType(resources.GetObject("LabelEmailPictureFormat.Font"), System.Drawing.Font)
        Me.LabelEmailPictureFormat.Image = CType(resources.GetObject("LabelEmailPictureFormat.Image"), System.Drawing.Image)
        Me.LabelEmailPictureFormat.ImageAlign = CType(resources.GetObject("LabelEmailPictureFormat.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelEmailPictureFormat.ImageIndex = CType(resources.GetObject("LabelEmailPictureFormat.ImageIndex"), Integer)
        Me.LabelEmailPictureFormat.ImeMode = CType(resources.GetObject("LabelEmailPictureFormat.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelEmailPictureFormat.Location = CType(resources.GetObject("LabelEmailPictureFormat.Location"), System.Drawing.Point)
        Me.LabelEmailPictureFormat.Name = "LabelEmailPictureFormat"
        Me.LabelEmailPictureFormat.RightToLeft = CType(resources.GetObject("LabelEmailPictureFormat.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelEmailPictureFormat.Size = CType(resources.GetObject("LabelEmailPictureFormat.Size"), System.Drawing.Size)
        Me.LabelEmailPictureFormat.TabIndex = CType(resources.GetObject("LabelEmailPictureFormat.TabIndex"), Integer)
        Me.LabelEmailPictureFormat.Text = resources.GetString("LabelEmailPictureFormat.Text")
        Me.LabelEmailPictureFormat.TextAlign = CType(resources.GetObject("LabelEmailPictureFormat.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelEmailPictureFormat.Visible = CType(resources.GetObject("LabelEmailPictureFormat.Visible"), Boolean)
        '
        'TextBoxPgClientIpAddress
        '
        Me.TextBoxPgClientIpAddress.AccessibleDescription = resources.GetString("TextBoxPgClientIpAddress.AccessibleDescription")
        Me.TextBoxPgClientIpAddress.AccessibleName = resources.GetString("TextBoxPgClientIpAddress.AccessibleName")
        Me.TextBoxPgClientIpAddress.Anchor = CType(resources.GetObject("TextBoxPgClientIpAddress.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPgClientIpAddress.AutoSize = CType(resources.GetObject("TextBoxPgClientIpAddress.AutoSize"), Boolean)
        Me.TextBoxPgClientIpAddress.BackColor = System.Drawing.Color.White
        Me.TextBoxPgClientIpAddress.BackgroundImage = CType(resources.GetObject("TextBoxPgClientIpAddress.BackgroundImage"), System.Drawing.Image)
        Me.TextBoxPgClientIpAddress.Dock = CType(resources.GetObject("TextBoxPgClientIpAddress.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBoxPgClientIpAddress.Enabled = CType(resources.GetObject("TextBoxPgClientIpAddress.Enabled"), Boolean)
        Me.TextBoxPgClientIpAddress.Font = CType(resources.GetObject("TextBoxPgClientIpAddress.Font"), System.Drawing.Font)
        Me.TextBoxPgClientIpAddress.ForeColor = System.Drawing.Color.Black
        Me.TextBoxPgClientIpAddress.ImeMode = CType(resources.GetObject("TextBoxPgClientIpAddress.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBoxPgClientIpAddress.Location = CType(resources.GetObject("TextBoxPgClientIpAddress.Location"), System.Drawing.Point)
        Me.TextBoxPgClientIpAddress.MaxLength = CType(resources.GetObject("TextBoxPgClientIpAddress.MaxLength"), Integer)
        Me.TextBoxPgClientIpAddress.Multiline = CType(resources.GetObject("TextBoxPgClientIpAddress.Multiline"), Boolean)
        Me.TextBoxPgClientIpAddress.Name = "TextBoxPgClientIpAddress"
        Me.TextBoxPgClientIpAddress.PasswordChar = CType(resources.GetObject("TextBoxPgClientIpAddress.PasswordChar"), Char)
        Me.TextBoxPgClientIpAddress.RightToLeft = CType(resources.GetObject("TextBoxPgClientIpAddress.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBoxPgClientIpAddress.ScrollBars = CType(resources.GetObject("TextBoxPgClientIpAddress.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBoxPgClientIpAddress.Size = CType(resources.GetObject("TextBoxPgClientIpAddress.Size"), System.Drawing.Size)
        Me.TextBoxPgClientIpAddress.TabIndex = CType(resources.GetObject("TextBoxPgClientIpAddress.TabIndex"), Integer)
        Me.TextBoxPgClientIpAddress.Text = resources.GetString("TextBoxPgClientIpAddress.Text")
        Me.TextBoxPgClientIpAddress.TextAlign = CType(resources.GetObject("TextBoxPgClientIpAddress.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBoxPgClientIpAddress.Visible = CType(resources.GetObject("TextBoxPgClientIpAddress.Visible"), Boolean)
        Me.TextBoxPgClientIpAddress.WordWrap = CType(resources.GetObject("TextBoxPgClientIpAddress.WordWrap"), Boolean)
        '
        'LabelPgClientIpAddress
        '
        Me.LabelPgClientIpAddress.AccessibleDescription = resources.GetString("LabelPgClientIpAddress.AccessibleDescription")
        Me.LabelPgClientIpAddress.AccessibleName = resources.GetString("LabelPgClientIpAddress.AccessibleName")
        Me.LabelPgClientIpAddress.Anchor = CType(resources.GetObject("LabelPgClientIpAddress.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelPgClientIpAddress.AutoSize = CType(resources.GetObject("LabelPgClientIpAddress.AutoSize"), Boolean)
        Me.LabelPgClientIpAddress.Dock = CType(resources.GetObject("LabelPgClientIpAddress.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelPgClientIpAddress.Enabled = CType(resources.GetObject("LabelPgClientIpAddress.Enabled"), Boolean)
        Me.LabelPgClientIpAddress.Font = CType(resources.GetObject("LabelPgClientIpAddress.Font"), System.Drawing.Font)
        Me.LabelPgClientIpAddress.Image = CType(resources.GetObject("LabelPgClientIpAddress.Image"), System.Drawing.Image)
        Me.LabelPgClientIpAddress.ImageAlign = CType(resources.GetObject("LabelPgClientIpAddress.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelPgClientIpAddress.ImageIndex = CType(resources.GetObject("LabelPgClientIpAddress.ImageIndex"), Integer)
        Me.LabelPgClientIpAddress.ImeMode = CType(resources.GetObject("LabelPgClientIpAddress.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelPgClientIpAddress.Location = CType(resources.GetObject("LabelPgClientIpAddress.Location"), System.Drawing.Point)
        Me.LabelPgClientIpAddress.Name = "LabelPgClientIpAddress"
        Me.LabelPgClientIpAddress.RightToLeft = CType(resources.GetObject("LabelPgClientIpAddress.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelPgClientIpAddress.Size = CType(resources.GetObject("LabelPgClientIpAddress.Size"), System.Drawing.Size)
        Me.LabelPgClientIpAddress.TabIndex = CType(resources.GetObject("LabelPgClientIpAddress.TabIndex"), Integer)
        Me.LabelPgClientIpAddress.Text = resources.GetString("LabelPgClientIpAddress.Text")
        Me.LabelPgClientIpAddress.TextAlign = CType(resources.GetObject("LabelPgClientIpAddress.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelPgClientIpAddress.Visible = CType(resources.GetObject("LabelPgClientIpAddress.Visible"), Boolean)
        '
        'TextBoxPgClientIpPort
        '
        Me.TextBoxPgClientIpPort.AccessibleDescription = resources.GetString("TextBoxPgClientIpPort.AccessibleDescription")
        Me.TextBoxPgClientIpPort.AccessibleName = resources.GetString("TextBoxPgClientIpPort.AccessibleName")
        Me.TextBoxPgClientIpPort.Anchor = CType(resources.GetObject("TextBoxPgClientIpPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPgClientIpPort.AutoSize = CType(resources.GetObject("TextBoxPgClientIpPort.AutoSize"), Boolean)
        Me.TextBoxPgClientIpPort.BackColor = System.Drawing.Color.White
        Me.TextBoxPgClientIpPort.BackgroundImage = CType(resources.GetObject("TextBoxPgClientIpPort.BackgroundImage"), System.Drawing.Image)
        Me.TextBoxPgClientIpPort.Dock = CType(resources.GetObject("TextBoxPgClientIpPort.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBoxPgClientIpPort.Enabled = CType(resources.GetObject("TextBoxPgClientIpPort.Enabled"), Boolean)
        Me.TextBoxPgClientIpPort.Font = CType(resources.GetObject("TextBoxPgClientIpPort.Font"), System.Drawing.Font)
        Me.TextBoxPgClientIpPort.ForeColor = System.Drawing.Color.Black
        Me.TextBoxPgClientIpPort.ImeMode = CType(resources.GetObject("TextBoxPgClientIpPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBoxPgClientIpPort.Location = CType(resources.GetObject("TextBoxPgClientIpPort.Location"), System.Drawing.Point)
        Me.TextBoxPgClientIpPort.MaxLength = CType(resources.GetObject("TextBoxPgClientIpPort.MaxLength"), Integer)
        Me.TextBoxPgClientIpPort.Multiline = CType(resources.GetObject("TextBoxPgClientIpPort.Multiline"), Boolean)
        Me.TextBoxPgClientIpPort.Name = "TextBoxPgClientIpPort"
        Me.TextBoxPgClientIpPort.PasswordChar = CType(resources.GetObject("TextBoxPgClientIpPort.PasswordChar"), Char)
        Me.TextBoxPgClientIpPort.RightToLeft = CType(resources.GetObject("TextBoxPgClientIpPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBoxPgClientIpPort.ScrollBars = CType(resources.GetObject("TextBoxPgClientIpPort.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBoxPgClientIpPort.Size = CType(resources.GetObject("TextBoxPgClientIpPort.Size"), System.Drawing.Size)
        Me.TextBoxPgClientIpPort.TabIndex = CType(resources.GetObject("TextBoxPgClientIpPort.TabIndex"), Integer)
        Me.TextBoxPgClientIpPort.Text = resources.GetString("TextBoxPgClientIpPort.Text")
        Me.TextBoxPgClientIpPort.TextAlign = CType(resources.GetObject("TextBoxPgClientIpPort.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBoxPgClientIpPort.Visible = CType(resources.GetObject("TextBoxPgClientIpPort.Visible"), Boolean)
        Me.TextBoxPgClientIpPort.WordWrap = CType(resources.GetObject("TextBoxPgClientIpPort.WordWrap"), Boolean)
        '
        'LabelPgClientIpPort
        '
        Me.LabelPgClientIpPort.AccessibleDescription = resources.GetString("LabelPgClientIpPort.AccessibleDescription")
        Me.LabelPgClientIpPort.AccessibleName = resources.GetString("LabelPgClientIpPort.AccessibleName")
        Me.LabelPgClientIpPort.Anchor = CType(resources.GetObject("LabelPgClientIpPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelPgClientIpPort.AutoSize = CType(resources.GetObject("LabelPgClientIpPort.AutoSize"), Boolean)
        Me.LabelPgClientIpPort.Dock = CType(resources.GetObject("LabelPgClientIpPort.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelPgClientIpPort.Enabled = CType(resources.GetObject("LabelPgClientIpPort.Enabled"), Boolean)
        Me.LabelPgClientIpPort.Font = CType(resources.GetObject("LabelPgClientIpPort.Font"), System.Drawing.Font)
        Me.LabelPgClientIpPort.Image = CType(resources.GetObject("LabelPgClientIpPort.Image"), System.Drawing.Image)
        Me.LabelPgClientIpPort.ImageAlign = CType(resources.GetObject("LabelPgClientIpPort.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelPgClientIpPort.ImageIndex = CType(resources.GetObject("LabelPgClientIpPort.ImageIndex"), Integer)
        Me.LabelPgClientIpPort.ImeMode = CType(resources.GetObject("LabelPgClientIpPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelPgClientIpPort.Location = CType(resources.GetObject("LabelPgClientIpPort.Location"), System.Drawing.Point)
        Me.LabelPgClientIpPort.Name = "LabelPgClientIpPort"
        Me.LabelPgClientIpPort.RightToLeft = CType(resources.GetObject("LabelPgClientIpPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelPgClientIpPort.Size = CType(resources.GetObject("LabelPgClientIpPort.Size"), System.Drawing.Size)
        Me.LabelPgClientIpPort.TabIndex = CType(resources.GetObject("LabelPgClientIpPort.TabIndex"), Integer)
        Me.LabelPgClientIpPort.Text = resources.GetString("LabelPgClientIpPort.Text")
        Me.LabelPgClientIpPort.TextAlign = CType(resources.GetObject("LabelPgClientIpPort.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelPgClientIpPort.Visible = CType(resources.GetObject("LabelPgClientIpPort.Visible"), Boolean)
    End Sub


End Class
