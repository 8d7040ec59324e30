Option Strict Off
Option Explicit On
Partial Public Class UserControlClientOptions
	Inherits gallelin.UserControlLibrary.UserControlTemplate

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeMailControls()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlClientOptions))
		'
		'TextBoxSmtpAuthUser
		'
		Me.TextBoxSmtpAuthUser.Multiline = CType(resources.GetObject("TextBoxSmtpAuthUser.Multiline"), Boolean)
		Me.TextBoxSmtpAuthUser.Name = "TextBoxSmtpAuthUser"
		Me.TextBoxSmtpAuthUser.PasswordChar = CType(resources.GetObject("TextBoxSmtpAuthUser.PasswordChar"), Char)
		Me.TextBoxSmtpAuthUser.RightToLeft = CType(resources.GetObject("TextBoxSmtpAuthUser.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.TextBoxSmtpAuthUser.ScrollBars = CType(resources.GetObject("TextBoxSmtpAuthUser.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.TextBoxSmtpAuthUser.Size = CType(resources.GetObject("TextBoxSmtpAuthUser.Size"), System.Drawing.Size)
		Me.TextBoxSmtpAuthUser.TabIndex = CType(resources.GetObject("TextBoxSmtpAuthUser.TabIndex"), Integer)
		Me.TextBoxSmtpAuthUser.Text = resources.GetString("TextBoxSmtpAuthUser.Text")
		Me.TextBoxSmtpAuthUser.TextAlign = CType(resources.GetObject("TextBoxSmtpAuthUser.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.TextBoxSmtpAuthUser.Visible = CType(resources.GetObject("TextBoxSmtpAuthUser.Visible"), Boolean)
		Me.TextBoxSmtpAuthUser.WordWrap = CType(resources.GetObject("TextBoxSmtpAuthUser.WordWrap"), Boolean)
		'
		'LabelSmtpUser
		'
		Me.LabelSmtpUser.AccessibleDescription = resources.GetString("LabelSmtpUser.AccessibleDescription")
		Me.LabelSmtpUser.AccessibleName = resources.GetString("LabelSmtpUser.AccessibleName")
		Me.LabelSmtpUser.Anchor = CType(resources.GetObject("LabelSmtpUser.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LabelSmtpUser.AutoSize = CType(resources.GetObject("LabelSmtpUser.AutoSize"), Boolean)
		Me.LabelSmtpUser.Dock = CType(resources.GetObject("LabelSmtpUser.Dock"), System.Windows.Forms.DockStyle)
		Me.LabelSmtpUser.Enabled = CType(resources.GetObject("LabelSmtpUser.Enabled"), Boolean)
		Me.LabelSmtpUser.Font = CType(resources.GetObject("LabelSmtpUser.Font"), System.Drawing.Font)
		Me.LabelSmtpUser.Image = CType(resources.GetObject("LabelSmtpUser.Image"), System.Drawing.Image)
		Me.LabelSmtpUser.ImageAlign = CType(resources.GetObject("LabelSmtpUser.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LabelSmtpUser.ImageIndex = CType(resources.GetObject("LabelSmtpUser.ImageIndex"), Integer)
		Me.LabelSmtpUser.ImeMode = CType(resources.GetObject("LabelSmtpUser.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LabelSmtpUser.Location = CType(resources.GetObject("LabelSmtpUser.Location"), System.Drawing.Point)
		Me.LabelSmtpUser.Name = "LabelSmtpUser"
		Me.LabelSmtpUser.RightToLeft = CType(resources.GetObject("LabelSmtpUser.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LabelSmtpUser.Size = CType(resources.GetObject("LabelSmtpUser.Size"), System.Drawing.Size)
		Me.LabelSmtpUser.TabIndex = CType(resources.GetObject("LabelSmtpUser.TabIndex"), Integer)
		Me.LabelSmtpUser.Text = resources.GetString("LabelSmtpUser.Text")
		Me.LabelSmtpUser.TextAlign = CType(resources.GetObject("LabelSmtpUser.TextAlign"), System.Drawing.ContentAlignment)
		Me.LabelSmtpUser.Visible = CType(resources.GetObject("LabelSmtpUser.Visible"), Boolean)
		'
		'CheckBoxSmtpAuth
		'
		Me.CheckBoxSmtpAuth.AccessibleDescription = resources.GetString("CheckBoxSmtpAuth.AccessibleDescription")
		Me.CheckBoxSmtpAuth.AccessibleName = resources.GetString("CheckBoxSmtpAuth.AccessibleName")
		Me.CheckBoxSmtpAuth.Anchor = CType(resources.GetObject("CheckBoxSmtpAuth.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.CheckBoxSmtpAuth.Appearance = CType(resources.GetObject("CheckBoxSmtpAuth.Appearance"), System.Windows.Forms.Appearance)
		Me.CheckBoxSmtpAuth.BackgroundImage = CType(resources.GetObject("CheckBoxSmtpAuth.BackgroundImage"), System.Drawing.Image)
		Me.CheckBoxSmtpAuth.CheckAlign = CType(resources.GetObject("CheckBoxSmtpAuth.CheckAlign"), System.Drawing.ContentAlignment)
		Me.CheckBoxSmtpAuth.Dock = CType(resources.GetObject("CheckBoxSmtpAuth.Dock"), System.Windows.Forms.DockStyle)
		Me.CheckBoxSmtpAuth.Enabled = CType(resources.GetObject("CheckBoxSmtpAuth.Enabled"), Boolean)
		Me.CheckBoxSmtpAuth.FlatStyle = CType(resources.GetObject("CheckBoxSmtpAuth.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.CheckBoxSmtpAuth.Font = CType(resources.GetObject("CheckBoxSmtpAuth.Font"), System.Drawing.Font)
		Me.CheckBoxSmtpAuth.Image = CType(resources.GetObject("CheckBoxSmtpAuth.Image"), System.Drawing.Image)
		Me.CheckBoxSmtpAuth.ImageAlign = CType(resources.GetObject("CheckBoxSmtpAuth.ImageAlign"), System.Drawing.ContentAlignment)
		Me.CheckBoxSmtpAuth.ImageIndex = CType(resources.GetObject("CheckBoxSmtpAuth.ImageIndex"), Integer)
		Me.CheckBoxSmtpAuth.ImeMode = CType(resources.GetObject("CheckBoxSmtpAuth.ImeMode"), System.Windows.Forms.ImeMode)
		Me.CheckBoxSmtpAuth.Location = CType(resources.GetObject("CheckBoxSmtpAuth.Location"), System.Drawing.Point)
		Me.CheckBoxSmtpAuth.Name = "CheckBoxSmtpAuth"
		Me.CheckBoxSmtpAuth.RightToLeft = CType(resources.GetObject("CheckBoxSmtpAuth.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.CheckBoxSmtpAuth.Size = CType(resources.GetObject("CheckBoxSmtpAuth.Size"), System.Drawing.Size)
		Me.CheckBoxSmtpAuth.TabIndex = CType(resources.GetObject("CheckBoxSmtpAuth.TabIndex"), Integer)
		Me.CheckBoxSmtpAuth.Text = resources.GetString("CheckBoxSmtpAuth.Text")
		Me.CheckBoxSmtpAuth.TextAlign = CType(resources.GetObject("CheckBoxSmtpAuth.TextAlign"), System.Drawing.ContentAlignment)
		Me.CheckBoxSmtpAuth.Visible = CType(resources.GetObject("CheckBoxSmtpAuth.Visible"), Boolean)
		'
		'LabelEmailFormat
		'
		Me.LabelEmailFormat.AccessibleDescription = resources.GetString("LabelEmailFormat.AccessibleDescription")
		Me.LabelEmailFormat.AccessibleName = resources.GetString("LabelEmailFormat.AccessibleName")
		Me.LabelEmailFormat.Anchor = CType(resources.GetObject("LabelEmailFormat.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LabelEmailFormat.AutoSize = CType(resources.GetObject("LabelEmailFormat.AutoSize"), Boolean)
		Me.LabelEmailFormat.Dock = CType(resources.GetObject("LabelEmailFormat.Dock"), System.Windows.Forms.DockStyle)
		Me.LabelEmailFormat.Enabled = CType(resources.GetObject("LabelEmailFormat.Enabled"), Boolean)
		Me.LabelEmailFormat.Font = CType(resources.GetObject("LabelEmailFormat.Font"), System.Drawing.Font)
		Me.LabelEmailFormat.Image = CType(resources.GetObject("LabelEmailFormat.Image"), System.Drawing.Image)
		Me.LabelEmailFormat.ImageAlign = CType(resources.GetObject("LabelEmailFormat.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LabelEmailFormat.ImageIndex = CType(resources.GetObject("LabelEmailFormat.ImageIndex"), Integer)
		Me.LabelEmailFormat.ImeMode = CType(resources.GetObject("LabelEmailFormat.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LabelEmailFormat.Location = CType(resources.GetObject("LabelEmailFormat.Location"), System.Drawing.Point)
		Me.LabelEmailFormat.Name = "LabelEmailFormat"
		Me.LabelEmailFormat.RightToLeft = CType(resources.GetObject("LabelEmailFormat.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LabelEmailFormat.Size = CType(resources.GetObject("LabelEmailFormat.Size"), System.Drawing.Size)
		Me.LabelEmailFormat.TabIndex = CType(resources.GetObject("LabelEmailFormat.TabIndex"), Integer)
		Me.LabelEmailFormat.Text = resources.GetString("LabelEmailFormat.Text")
		Me.LabelEmailFormat.TextAlign = CType(resources.GetObject("LabelEmailFormat.TextAlign"), System.Drawing.ContentAlignment)
		Me.LabelEmailFormat.Visible = CType(resources.GetObject("LabelEmailFormat.Visible"), Boolean)
		'
		'ComboBoxMailFormat
		'
		Me.ComboBoxMailFormat.AccessibleDescription = resources.GetString("ComboBoxMailFormat.AccessibleDescription")
		Me.ComboBoxMailFormat.AccessibleName = resources.GetString("ComboBoxMailFormat.AccessibleName")
		Me.ComboBoxMailFormat.Anchor = CType(resources.GetObject("ComboBoxMailFormat.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.ComboBoxMailFormat.BackColor = System.Drawing.Color.White
		Me.ComboBoxMailFormat.BackgroundImage = CType(resources.GetObject("ComboBoxMailFormat.BackgroundImage"), System.Drawing.Image)
		Me.ComboBoxMailFormat.Dock = CType(resources.GetObject("ComboBoxMailFormat.Dock"), System.Windows.Forms.DockStyle)
		Me.ComboBoxMailFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBoxMailFormat.Enabled = CType(resources.GetObject("ComboBoxMailFormat.Enabled"), Boolean)
		Me.ComboBoxMailFormat.Font = CType(resources.GetObject("ComboBoxMailFormat.Font"), System.Drawing.Font)
		Me.ComboBoxMailFormat.ImeMode = CType(resources.GetObject("ComboBoxMailFormat.ImeMode"), System.Windows.Forms.ImeMode)
		Me.ComboBoxMailFormat.IntegralHeight = CType(resources.GetObject("ComboBoxMailFormat.IntegralHeight"), Boolean)
		Me.ComboBoxMailFormat.ItemHeight = CType(resources.GetObject("ComboBoxMailFormat.ItemHeight"), Integer)
		Me.ComboBoxMailFormat.Items.AddRange(New Object() {resources.GetString("ComboBoxMailFormat.Items"), resources.GetString("ComboBoxMailFormat.Items1")})
		Me.ComboBoxMailFormat.Location = CType(resources.GetObject("ComboBoxMailFormat.Location"), System.Drawing.Point)
		Me.ComboBoxMailFormat.MaxDropDownItems = CType(resources.GetObject("ComboBoxMailFormat.MaxDropDownItems"), Integer)
		Me.ComboBoxMailFormat.MaxLength = CType(resources.GetObject("ComboBoxMailFormat.MaxLength"), Integer)
		Me.ComboBoxMailFormat.Name = "ComboBoxMailFormat"
		Me.ComboBoxMailFormat.RightToLeft = CType(resources.GetObject("ComboBoxMailFormat.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.ComboBoxMailFormat.Size = CType(resources.GetObject("ComboBoxMailFormat.Size"), System.Drawing.Size)
		Me.ComboBoxMailFormat.TabIndex = CType(resources.GetObject("ComboBoxMailFormat.TabIndex"), Integer)
		Me.ComboBoxMailFormat.Text = resources.GetString("ComboBoxMailFormat.Text")
		Me.ComboBoxMailFormat.Visible = CType(resources.GetObject("ComboBoxMailFormat.Visible"), Boolean)
		'
		'TextBoxSmtpServer
		'
		Me.TextBoxSmtpServer.AccessibleDescription = resources.GetString("TextBoxSmtpServer.AccessibleDescription")
		Me.TextBoxSmtpServer.AccessibleName = resources.GetString("TextBoxSmtpServer.AccessibleName")
		Me.TextBoxSmtpServer.Anchor = CType(resources.GetObject("TextBoxSmtpServer.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.TextBoxSmtpServer.AutoSize = CType(resources.GetObject("TextBoxSmtpServer.AutoSize"), Boolean)
		Me.TextBoxSmtpServer.BackColor = System.Drawing.Color.White
		Me.TextBoxSmtpServer.BackgroundImage = CType(resources.GetObject("TextBoxSmtpServer.BackgroundImage"), System.Drawing.Image)
		Me.TextBoxSmtpServer.Dock = CType(resources.GetObject("TextBoxSmtpServer.Dock"), System.Windows.Forms.DockStyle)
		Me.TextBoxSmtpServer.Enabled = CType(resources.GetObject("TextBoxSmtpServer.Enabled"), Boolean)
		Me.TextBoxSmtpServer.Font = CType(resources.GetObject("TextBoxSmtpServer.Font"), System.Drawing.Font)
		Me.TextBoxSmtpServer.ForeColor = System.Drawing.Color.Black
		Me.TextBoxSmtpServer.ImeMode = CType(resources.GetObject("TextBoxSmtpServer.ImeMode"), System.Windows.Forms.ImeMode)
		Me.TextBoxSmtpServer.Location = CType(resources.GetObject("TextBoxSmtpServer.Location"), System.Drawing.Point)
		Me.TextBoxSmtpServer.MaxLength = CType(resources.GetObject("TextBoxSmtpServer.MaxLength"), Integer)
		Me.TextBoxSmtpServer.Multiline = CType(resources.GetObject("TextBoxSmtpServer.Multiline"), Boolean)
		Me.TextBoxSmtpServer.Name = "TextBoxSmtpServer"
		Me.TextBoxSmtpServer.PasswordChar = CType(resources.GetObject("TextBoxSmtpServer.PasswordChar"), Char)
		Me.TextBoxSmtpServer.RightToLeft = CType(resources.GetObject("TextBoxSmtpServer.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.TextBoxSmtpServer.ScrollBars = CType(resources.GetObject("TextBoxSmtpServer.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.TextBoxSmtpServer.Size = CType(resources.GetObject("TextBoxSmtpServer.Size"), System.Drawing.Size)
		Me.TextBoxSmtpServer.TabIndex = CType(resources.GetObject("TextBoxSmtpServer.TabIndex"), Integer)
		Me.TextBoxSmtpServer.Text = resources.GetString("TextBoxSmtpServer.Text")
		Me.TextBoxSmtpServer.TextAlign = CType(resources.GetObject("TextBoxSmtpServer.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.TextBoxSmtpServer.Visible = CType(resources.GetObject("TextBoxSmtpServer.Visible"), Boolean)
		Me.TextBoxSmtpServer.WordWrap = CType(resources.GetObject("TextBoxSmtpServer.WordWrap"), Boolean)
		'
		'TextBoxOptEmailFrom
		'
		Me.TextBoxOptEmailFrom.AccessibleDescription = resources.GetString("TextBoxOptEmailFrom.AccessibleDescription")
		Me.TextBoxOptEmailFrom.AccessibleName = resources.GetString("TextBoxOptEmailFrom.AccessibleName")
		Me.TextBoxOptEmailFrom.Anchor = CType(resources.GetObject("TextBoxOptEmailFrom.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.TextBoxOptEmailFrom.AutoSize = CType(resources.GetObject("TextBoxOptEmailFrom.AutoSize"), Boolean)
		Me.TextBoxOptEmailFrom.BackColor = System.Drawing.Color.White
		Me.TextBoxOptEmailFrom.BackgroundImage = CType(resources.GetObject("TextBoxOptEmailFrom.BackgroundImage"), System.Drawing.Image)
		Me.TextBoxOptEmailFrom.Dock = CType(resources.GetObject("TextBoxOptEmailFrom.Dock"), System.Windows.Forms.DockStyle)
		Me.TextBoxOptEmailFrom.Enabled = CType(resources.GetObject("TextBoxOptEmailFrom.Enabled"), Boolean)
		Me.TextBoxOptEmailFrom.Font = CType(resources.GetObject("TextBoxOptEmailFrom.Font"), System.Drawing.Font)
		Me.TextBoxOptEmailFrom.ForeColor = System.Drawing.Color.Black
		Me.TextBoxOptEmailFrom.ImeMode = CType(resources.GetObject("TextBoxOptEmailFrom.ImeMode"), System.Windows.Forms.ImeMode)
		Me.TextBoxOptEmailFrom.Location = CType(resources.GetObject("TextBoxOptEmailFrom.Location"), System.Drawing.Point)
		Me.TextBoxOptEmailFrom.MaxLength = CType(resources.GetObject("TextBoxOptEmailFrom.MaxLength"), Integer)
		Me.TextBoxOptEmailFrom.Multiline = CType(resources.GetObject("TextBoxOptEmailFrom.Multiline"), Boolean)
		Me.TextBoxOptEmailFrom.Name = "TextBoxOptEmailFrom"
		Me.TextBoxOptEmailFrom.PasswordChar = CType(resources.GetObject("TextBoxOptEmailFrom.PasswordChar"), Char)
		Me.TextBoxOptEmailFrom.RightToLeft = CType(resources.GetObject("TextBoxOptEmailFrom.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.TextBoxOptEmailFrom.ScrollBars = CType(resources.GetObject("TextBoxOptEmailFrom.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.TextBoxOptEmailFrom.Size = CType(resources.GetObject("TextBoxOptEmailFrom.Size"), System.Drawing.Size)
		Me.TextBoxOptEmailFrom.TabIndex = CType(resources.GetObject("TextBoxOptEmailFrom.TabIndex"), Integer)
		Me.TextBoxOptEmailFrom.Text = resources.GetString("TextBoxOptEmailFrom.Text")
		Me.TextBoxOptEmailFrom.TextAlign = CType(resources.GetObject("TextBoxOptEmailFrom.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.TextBoxOptEmailFrom.Visible = CType(resources.GetObject("TextBoxOptEmailFrom.Visible"), Boolean)
		Me.TextBoxOptEmailFrom.WordWrap = CType(resources.GetObject("TextBoxOptEmailFrom.WordWrap"), Boolean)
		'
		'LabelSmtpServer
		'
		Me.LabelSmtpServer.AccessibleDescription = resources.GetString("LabelSmtpServer.AccessibleDescription")
		Me.LabelSmtpServer.AccessibleName = resources.GetString("LabelSmtpServer.AccessibleName")
		Me.LabelSmtpServer.Anchor = CType(resources.GetObject("LabelSmtpServer.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LabelSmtpServer.AutoSize = CType(resources.GetObject("LabelSmtpServer.AutoSize"), Boolean)
		Me.LabelSmtpServer.Dock = CType(resources.GetObject("LabelSmtpServer.Dock"), System.Windows.Forms.DockStyle)
		Me.LabelSmtpServer.Enabled = CType(resources.GetObject("LabelSmtpServer.Enabled"), Boolean)
		Me.LabelSmtpServer.Font = CType(resources.GetObject("LabelSmtpServer.Font"), System.Drawing.Font)
		Me.LabelSmtpServer.Image = CType(resources.GetObject("LabelSmtpServer.Image"), System.Drawing.Image)
		Me.LabelSmtpServer.ImageAlign = CType(resources.GetObject("LabelSmtpServer.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LabelSmtpServer.ImageIndex = CType(resources.GetObject("LabelSmtpServer.ImageIndex"), Integer)
		Me.LabelSmtpServer.ImeMode = CType(resources.GetObject("LabelSmtpServer.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LabelSmtpServer.Location = CType(resources.GetObject("LabelSmtpServer.Location"), System.Drawing.Point)
		Me.LabelSmtpServer.Name = "LabelSmtpServer"
		Me.LabelSmtpServer.RightToLeft = CType(resources.GetObject("LabelSmtpServer.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LabelSmtpServer.Size = CType(resources.GetObject("LabelSmtpServer.Size"), System.Drawing.Size)
		Me.LabelSmtpServer.TabIndex = CType(resources.GetObject("LabelSmtpServer.TabIndex"), Integer)
		Me.LabelSmtpServer.Text = resources.GetString("LabelSmtpServer.Text")
		Me.LabelSmtpServer.TextAlign = CType(resources.GetObject("LabelSmtpServer.TextAlign"), System.Drawing.ContentAlignment)
		Me.LabelSmtpServer.Visible = CType(resources.GetObject("LabelSmtpServer.Visible"), Boolean)
		'
		'TextBoxOptEmailTo
		'
		Me.TextBoxOptEmailTo.AccessibleDescription = resources.GetString("TextBoxOptEmailTo.AccessibleDescription")
		Me.TextBoxOptEmailTo.AccessibleName = resources.GetString("TextBoxOptEmailTo.AccessibleName")
		Me.TextBoxOptEmailTo.Anchor = CType(resources.GetObject("TextBoxOptEmailTo.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.TextBoxOptEmailTo.AutoSize = CType(resources.GetObject("TextBoxOptEmailTo.AutoSize"), Boolean)
		Me.TextBoxOptEmailTo.BackColor = System.Drawing.Color.White
		Me.TextBoxOptEmailTo.BackgroundImage = CType(resources.GetObject("TextBoxOptEmailTo.BackgroundImage"), System.Drawing.Image)
		Me.TextBoxOptEmailTo.Dock = CType(resources.GetObject("TextBoxOptEmailTo.Dock"), System.Windows.Forms.DockStyle)
		Me.TextBoxOptEmailTo.Enabled = CType(resources.GetObject("TextBoxOptEmailTo.Enabled"), Boolean)
		Me.TextBoxOptEmailTo.Font = CType(resources.GetObject("TextBoxOptEmailTo.Font"), System.Drawing.Font)
		Me.TextBoxOptEmailTo.ForeColor = System.Drawing.Color.Black
		Me.TextBoxOptEmailTo.ImeMode = CType(resources.GetObject("TextBoxOptEmailTo.ImeMode"), System.Windows.Forms.ImeMode)
		Me.TextBoxOptEmailTo.Location = CType(resources.GetObject("TextBoxOptEmailTo.Location"), System.Drawing.Point)
		Me.TextBoxOptEmailTo.MaxLength = CType(resources.GetObject("TextBoxOptEmailTo.MaxLength"), Integer)
		Me.TextBoxOptEmailTo.Multiline = CType(resources.GetObject("TextBoxOptEmailTo.Multiline"), Boolean)
		Me.TextBoxOptEmailTo.Name = "TextBoxOptEmailTo"
		Me.TextBoxOptEmailTo.PasswordChar = CType(resources.GetObject("TextBoxOptEmailTo.PasswordChar"), Char)
		Me.TextBoxOptEmailTo.RightToLeft = CType(resources.GetObject("TextBoxOptEmailTo.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.TextBoxOptEmailTo.ScrollBars = CType(resources.GetObject("TextBoxOptEmailTo.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.TextBoxOptEmailTo.Size = CType(resources.GetObject("TextBoxOptEmailTo.Size"), System.Drawing.Size)
		Me.TextBoxOptEmailTo.TabIndex = CType(resources.GetObject("TextBoxOptEmailTo.TabIndex"), Integer)
		Me.TextBoxOptEmailTo.Text = resources.GetString("TextBoxOptEmailTo.Text")
		Me.TextBoxOptEmailTo.TextAlign = CType(resources.GetObject("TextBoxOptEmailTo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.TextBoxOptEmailTo.Visible = CType(resources.GetObject("TextBoxOptEmailTo.Visible"), Boolean)
		Me.TextBoxOptEmailTo.WordWrap = CType(resources.GetObject("TextBoxOptEmailTo.WordWrap"), Boolean)
		'
		'LabelEmailFrom
		'
		Me.LabelEmailFrom.AccessibleDescription = resources.GetString("LabelEmailFrom.AccessibleDescription")
		Me.LabelEmailFrom.AccessibleName = resources.GetString("LabelEmailFrom.AccessibleName")
		Me.LabelEmailFrom.Anchor = CType(resources.GetObject("LabelEmailFrom.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LabelEmailFrom.AutoSize = CType(resources.GetObject("LabelEmailFrom.AutoSize"), Boolean)
		Me.LabelEmailFrom.Dock = CType(resources.GetObject("LabelEmailFrom.Dock"), System.Windows.Forms.DockStyle)
		Me.LabelEmailFrom.Enabled = CType(resources.GetObject("LabelEmailFrom.Enabled"), Boolean)
		Me.LabelEmailFrom.Font = CType(resources.GetObject("LabelEmailFrom.Font"), System.Drawing.Font)
		Me.LabelEmailFrom.Image = CType(resources.GetObject("LabelEmailFrom.Image"), System.Drawing.Image)
		Me.LabelEmailFrom.ImageAlign = CType(resources.GetObject("LabelEmailFrom.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LabelEmailFrom.ImageIndex = CType(resources.GetObject("LabelEmailFrom.ImageIndex"), Integer)
		Me.LabelEmailFrom.ImeMode = CType(resources.GetObject("LabelEmailFrom.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LabelEmailFrom.Location = CType(resources.GetObject("LabelEmailFrom.Location"), System.Drawing.Point)
		Me.LabelEmailFrom.Name = "LabelEmailFrom"
		Me.LabelEmailFrom.RightToLeft = CType(resources.GetObject("LabelEmailFrom.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LabelEmailFrom.Size = CType(resources.GetObject("LabelEmailFrom.Size"), System.Drawing.Size)
		Me.LabelEmailFrom.TabIndex = CType(resources.GetObject("LabelEmailFrom.TabIndex"), Integer)
		Me.LabelEmailFrom.Text = resources.GetString("LabelEmailFrom.Text")
		Me.LabelEmailFrom.TextAlign = CType(resources.GetObject("LabelEmailFrom.TextAlign"), System.Drawing.ContentAlignment)
		Me.LabelEmailFrom.Visible = CType(resources.GetObject("LabelEmailFrom.Visible"), Boolean)
		'
		'LabelEmailTo
		'
		Me.LabelEmailTo.AccessibleDescription = resources.GetString("LabelEmailTo.AccessibleDescription")
		Me.LabelEmailTo.AccessibleName = resources.GetString("LabelEmailTo.AccessibleName")
		Me.LabelEmailTo.Anchor = CType(resources.GetObject("LabelEmailTo.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LabelEmailTo.AutoSize = CType(resources.GetObject("LabelEmailTo.AutoSize"), Boolean)
		Me.LabelEmailTo.Dock = CType(resources.GetObject("LabelEmailTo.Dock"), System.Windows.Forms.DockStyle)
		Me.LabelEmailTo.Enabled = CType(resources.GetObject("LabelEmailTo.Enabled"), Boolean)
		Me.LabelEmailTo.Font = CType(resources.GetObject("LabelEmailTo.Font"), System.Drawing.Font)
		Me.LabelEmailTo.Image = CType(resources.GetObject("LabelEmailTo.Image"), System.Drawing.Image)
		Me.LabelEmailTo.ImageAlign = CType(resources.GetObject("LabelEmailTo.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LabelEmailTo.ImageIndex = CType(resources.GetObject("LabelEmailTo.ImageIndex"), Integer)
		Me.LabelEmailTo.ImeMode = CType(resources.GetObject("LabelEmailTo.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LabelEmailTo.Location = CType(resources.GetObject("LabelEmailTo.Location"), System.Drawing.Point)
		Me.LabelEmailTo.Name = "LabelEmailTo"
		Me.LabelEmailTo.RightToLeft = CType(resources.GetObject("LabelEmailTo.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LabelEmailTo.Size = CType(resources.GetObject("LabelEmailTo.Size"), System.Drawing.Size)
		Me.LabelEmailTo.TabIndex = CType(resources.GetObject("LabelEmailTo.TabIndex"), Integer)
		Me.LabelEmailTo.Text = resources.GetString("LabelEmailTo.Text")
		Me.LabelEmailTo.TextAlign = CType(resources.GetObject("LabelEmailTo.TextAlign"), System.Drawing.ContentAlignment)
		Me.LabelEmailTo.Visible = CType(resources.GetObject("LabelEmailTo.Visible"), Boolean)
		'
		'LabelOptionsMailDescr
		'
		Me.LabelOptionsMailDescr.AccessibleDescription = resources.GetString("LabelOptionsMailDescr.AccessibleDescription")
		Me.LabelOptionsMailDescr.AccessibleName = resources.GetString("LabelOptionsMailDescr.AccessibleName")
		Me.LabelOptionsMailDescr.Anchor = CType(resources.GetObject("LabelOptionsMailDescr.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LabelOptionsMailDescr.AutoSize = CType(resources.GetObject("LabelOptionsMailDescr.AutoSize"), Boolean)
		Me.LabelOptionsMailDescr.BackColor = System.Drawing.SystemColors.ControlDark
		Me.LabelOptionsMailDescr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LabelOptionsMailDescr.Dock = CType(resources.GetObject("LabelOptionsMailDescr.Dock"), System.Windows.Forms.DockStyle)
		Me.LabelOptionsMailDescr.Enabled = CType(resources.GetObject("LabelOptionsMailDescr.Enabled"), Boolean)
		Me.LabelOptionsMailDescr.Font = CType(resources.GetObject("LabelOptionsMailDescr.Font"), System.Drawing.Font)
		Me.LabelOptionsMailDescr.ForeColor = System.Drawing.Color.Black
		Me.LabelOptionsMailDescr.Image = CType(resources.GetObject("LabelOptionsMailDescr.Image"), System.Drawing.Image)
		Me.LabelOptionsMailDescr.ImageAlign = CType(resources.GetObject("LabelOptionsMailDescr.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LabelOptionsMailDescr.ImageIndex = CType(resources.GetObject("LabelOptionsMailDescr.ImageIndex"), Integer)
		Me.LabelOptionsMailDescr.ImeMode = CType(resources.GetObject("LabelOptionsMailDescr.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LabelOptionsMailDescr.Location = CType(resources.GetObject("LabelOptionsMailDescr.Location"), System.Drawing.Point)
		Me.LabelOptionsMailDescr.Name = "LabelOptionsMailDescr"
		Me.LabelOptionsMailDescr.RightToLeft = CType(resources.GetObject("LabelOptionsMailDescr.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LabelOptionsMailDescr.Size = CType(resources.GetObject("LabelOptionsMailDescr.Size"), System.Drawing.Size)
		Me.LabelOptionsMailDescr.TabIndex = CType(resources.GetObject("LabelOptionsMailDescr.TabIndex"), Integer)
		Me.LabelOptionsMailDescr.Text = resources.GetString("LabelOptionsMailDescr.Text")
		Me.LabelOptionsMailDescr.TextAlign = CType(resources.GetObject("LabelOptionsMailDescr.TextAlign"), System.Drawing.ContentAlignment)
		Me.LabelOptionsMailDescr.Visible = CType(resources.GetObject("LabelOptionsMailDescr.Visible"), Boolean)
		'
		'PictureBoxSmtpProperties
		'
		Me.PictureBoxSmtpProperties.AccessibleDescription = resources.GetString("PictureBoxSmtpProperties.AccessibleDescription")
		Me.PictureBoxSmtpProperties.AccessibleName = resources.GetString("PictureBoxSmtpProperties.AccessibleName")
		Me.PictureBoxSmtpProperties.Anchor = CType(resources.GetObject("PictureBoxSmtpProperties.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.PictureBoxSmtpProperties.BackgroundImage = CType(resources.GetObject("PictureBoxSmtpProperties.BackgroundImage"), System.Drawing.Image)
		Me.PictureBoxSmtpProperties.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PictureBoxSmtpProperties.Dock = CType(resources.GetObject("PictureBoxSmtpProperties.Dock"), System.Windows.Forms.DockStyle)
		Me.PictureBoxSmtpProperties.Enabled = CType(resources.GetObject("PictureBoxSmtpProperties.Enabled"), Boolean)
		Me.PictureBoxSmtpProperties.Font = CType(resources.GetObject("PictureBoxSmtpProperties.Font"), System.Drawing.Font)
		Me.PictureBoxSmtpProperties.Image = CType(resources.GetObject("PictureBoxSmtpProperties.Image"), System.Drawing.Image)
		Me.PictureBoxSmtpProperties.ImeMode = CType(resources.GetObject("PictureBoxSmtpProperties.ImeMode"), System.Windows.Forms.ImeMode)
		Me.PictureBoxSmtpProperties.Location = CType(resources.GetObject("PictureBoxSmtpProperties.Location"), System.Drawing.Point)
		Me.PictureBoxSmtpProperties.Name = "PictureBoxSmtpProperties"
		Me.PictureBoxSmtpProperties.RightToLeft = CType(resources.GetObject("PictureBoxSmtpProperties.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.PictureBoxSmtpProperties.Size = CType(resources.GetObject("PictureBoxSmtpProperties.Size"), System.Drawing.Size)
		Me.PictureBoxSmtpProperties.SizeMode = CType(resources.GetObject("PictureBoxSmtpProperties.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
		Me.PictureBoxSmtpProperties.TabIndex = CType(resources.GetObject("PictureBoxSmtpProperties.TabIndex"), Integer)
		Me.PictureBoxSmtpProperties.TabStop = False
		Me.PictureBoxSmtpProperties.Text = resources.GetString("PictureBoxSmtpProperties.Text")
		Me.PictureBoxSmtpProperties.Visible = CType(resources.GetObject("PictureBoxSmtpProperties.Visible"), Boolean)
		'
		'TextBoxOptPass
		'
		Me.TextBoxOptPass.AccessibleDescription = resources.GetString("TextBoxOptPass.AccessibleDescription")
		Me.TextBoxOptPass.AccessibleName = resources.GetString("TextBoxOptPass.AccessibleName")
		Me.TextBoxOptPass.Anchor = CType(resources.GetObject("TextBoxOptPass.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.TextBoxOptPass.AutoSize = CType(resources.GetObject("TextBoxOptPass.AutoSize"), Boolean)
		Me.TextBoxOptPass.BackColor = System.Drawing.Color.White
		Me.TextBoxOptPass.BackgroundImage = CType(resources.GetObject("TextBoxOptPass.BackgroundImage"), System.Drawing.Image)
		Me.TextBoxOptPass.Dock = CType(resources.GetObject("TextBoxOptPass.Dock"), System.Windows.Forms.DockStyle)
		Me.TextBoxOptPass.Enabled = CType(resources.GetObject("TextBoxOptPass.Enabled"), Boolean)
		Me.TextBoxOptPass.Font = CType(resources.GetObject("TextBoxOptPass.Font"), System.Drawing.Font)
		Me.TextBoxOptPass.ForeColor = System.Drawing.Color.Black
		Me.TextBoxOptPass.ImeMode = CType(resources.GetObject("TextBoxOptPass.ImeMode"), System.Windows.Forms.ImeMode)
		Me.TextBoxOptPass.Location = CType(resources.GetObject("TextBoxOptPass.Location"), System.Drawing.Point)
		Me.TextBoxOptPass.MaxLength = CType(resources.GetObject("TextBoxOptPass.MaxLength"), Integer)
		Me.TextBoxOptPass.Multiline = CType(resources.GetObject("TextBoxOptPass.Multiline"), Boolean)
		Me.TextBoxOptPass.Name = "TextBoxOptPass"
		Me.TextBoxOptPass.PasswordChar = CType(resources.GetObject("TextBoxOptPass.PasswordChar"), Char)
		Me.TextBoxOptPass.RightToLeft = CType(resources.GetObject("TextBoxOptPass.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.TextBoxOptPass.ScrollBars = CType(resources.GetObject("TextBoxOptPass.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.TextBoxOptPass.Size = CType(resources.GetObject("TextBoxOptPass.Size"), System.Drawing.Size)
		Me.TextBoxOptPass.TabIndex = CType(resources.GetObject("TextBoxOptPass.TabIndex"), Integer)
		Me.TextBoxOptPass.Text = resources.GetString("TextBoxOptPass.Text")
		Me.TextBoxOptPass.TextAlign = CType(resources.GetObject("TextBoxOptPass.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.TextBoxOptPass.Visible = CType(resources.GetObject("TextBoxOptPass.Visible"), Boolean)
		Me.TextBoxOptPass.WordWrap = CType(resources.GetObject("TextBoxOptPass.WordWrap"), Boolean)
		'
		'TextBoxOptEmail
		'
		Me.TextBoxOptEmail.AccessibleDescription = resources.GetString("TextBoxOptEmail.AccessibleDescription")
		Me.TextBoxOptEmail.AccessibleName = resources.GetString("TextBoxOptEmail.AccessibleName")
		Me.TextBoxOptEmail.Anchor = CType(resources.GetObject("TextBoxOptEmail.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.TextBoxOptEmail.AutoSize = CType(resources.GetObject("TextBoxOptEmail.AutoSize"), Boolean)
		Me.TextBoxOptEmail.BackColor = System.Drawing.Color.White
		Me.TextBoxOptEmail.BackgroundImage = CType(resources.GetObject("TextBoxOptEmail.BackgroundImage"), System.Drawing.Image)
		Me.TextBoxOptEmail.Dock = CType(resources.GetObject("TextBoxOptEmail.Dock"), System.Windows.Forms.DockStyle)
		Me.TextBoxOptEmail.Enabled = CType(resources.GetObject("TextBoxOptEmail.Enabled"), Boolean)
		Me.TextBoxOptEmail.Font = CType(resources.GetObject("TextBoxOptEmail.Font"), System.Drawing.Font)
		Me.TextBoxOptEmail.ForeColor = System.Drawing.Color.Black
		Me.TextBoxOptEmail.ImeMode = CType(resources.GetObject("TextBoxOptEmail.ImeMode"), System.Windows.Forms.ImeMode)
		Me.TextBoxOptEmail.Location = CType(resources.GetObject("TextBoxOptEmail.Location"), System.Drawing.Point)
		Me.TextBoxOptEmail.MaxLength = CType(resources.GetObject("TextBoxOptEmail.MaxLength"), Integer)
		Me.TextBoxOptEmail.Multiline = CType(resources.GetObject("TextBoxOptEmail.Multiline"), Boolean)
		Me.TextBoxOptEmail.Name = "TextBoxOptEmail"
		Me.TextBoxOptEmail.PasswordChar = CType(resources.GetObject("TextBoxOptEmail.PasswordChar"), Char)
		Me.TextBoxOptEmail.RightToLeft = CType(resources.GetObject("TextBoxOptEmail.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.TextBoxOptEmail.ScrollBars = CType(resources.GetObject("TextBoxOptEmail.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.TextBoxOptEmail.Size = CType(resources.GetObject("TextBoxOptEmail.Size"), System.Drawing.Size)
		Me.TextBoxOptEmail.TabIndex = CType(resources.GetObject("TextBoxOptEmail.TabIndex"), Integer)
		Me.TextBoxOptEmail.Text = resources.GetString("TextBoxOptEmail.Text")
		Me.TextBoxOptEmail.TextAlign = CType(resources.GetObject("TextBoxOptEmail.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.TextBoxOptEmail.Visible = CType(resources.GetObject("TextBoxOptEmail.Visible"), Boolean)
		Me.TextBoxOptEmail.WordWrap = CType(resources.GetObject("TextBoxOptEmail.WordWrap"), Boolean)
		'
		'LabelOptKeyPass
		'
		Me.LabelOptKeyPass.AccessibleDescription = resources.GetString("LabelOptKeyPass.AccessibleDescription")
		Me.LabelOptKeyPass.AccessibleName = resources.GetString("LabelOptKeyPass.AccessibleName")
		Me.LabelOptKeyPass.Anchor = CType(resources.GetObject("LabelOptKeyPass.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LabelOptKeyPass.AutoSize = CType(resources.GetObject("LabelOptKeyPass.AutoSize"), Boolean)
		Me.LabelOptKeyPass.Dock = CType(resources.GetObject("LabelOptKeyPass.Dock"), System.Windows.Forms.DockStyle)
		Me.LabelOptKeyPass.Enabled = CType(resources.GetObject("LabelOptKeyPass.Enabled"), Boolean)
		Me.LabelOptKeyPass.Font = CType(resources.GetObject("LabelOptKeyPass.Font"), System.Drawing.Font)
		Me.LabelOptKeyPass.Image = CType(resources.GetObject("LabelOptKeyPass.Image"), System.Drawing.Image)
		Me.LabelOptKeyPass.ImageAlign = CType(resources.GetObject("LabelOptKeyPass.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LabelOptKeyPass.ImageIndex = CType(resources.GetObject("LabelOptKeyPass.ImageIndex"), Integer)
		Me.LabelOptKeyPass.ImeMode = CType(resources.GetObject("LabelOptKeyPass.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LabelOptKeyPass.Location = CType(resources.GetObject("LabelOptKeyPass.Location"), System.Drawing.Point)
		Me.LabelOptKeyPass.Name = "LabelOptKeyPass"
		Me.LabelOptKeyPass.RightToLeft = CType(resources.GetObject("LabelOptKeyPass.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LabelOptKeyPass.Size = CType(resources.GetObject("LabelOptKeyPass.Size"), System.Drawing.Size)
		Me.LabelOptKeyPass.TabIndex = CType(resources.GetObject("LabelOptKeyPass.TabIndex"), Integer)
		Me.LabelOptKeyPass.Text = resources.GetString("LabelOptKeyPass.Text")
		Me.LabelOptKeyPass.TextAlign = CType(resources.GetObject("LabelOptKeyPass.TextAlign"), System.Drawing.ContentAlignment)
		Me.LabelOptKeyPass.Visible = CType(resources.GetObject("LabelOptKeyPass.Visible"), Boolean)
		'
		'LabelOptKeyEmail
		'
		Me.LabelOptKeyEmail.AccessibleDescription = resources.GetString("LabelOptKeyEmail.AccessibleDescription")
		Me.LabelOptKeyEmail.AccessibleName = resources.GetString("LabelOptKeyEmail.AccessibleName")
		Me.LabelOptKeyEmail.Anchor = CType(resources.GetObject("LabelOptKeyEmail.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LabelOptKeyEmail.AutoSize = CType(resources.GetObject("LabelOptKeyEmail.AutoSize"), Boolean)
		Me.LabelOptKeyEmail.Dock = CType(resources.GetObject("LabelOptKeyEmail.Dock"), System.Windows.Forms.DockStyle)
		Me.LabelOptKeyEmail.Enabled = CType(resources.GetObject("LabelOptKeyEmail.Enabled"), Boolean)
		Me.LabelOptKeyEmail.Font = CType(resources.GetObject("LabelOptKeyEmail.Font"), System.Drawing.Font)
		Me.LabelOptKeyEmail.Image = CType(resources.GetObject("LabelOptKeyEmail.Image"), System.Drawing.Image)
		Me.LabelOptKeyEmail.ImageAlign = CType(resources.GetObject("LabelOptKeyEmail.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LabelOptKeyEmail.ImageIndex = CType(resources.GetObject("LabelOptKeyEmail.ImageIndex"), Integer)
		Me.LabelOptKeyEmail.ImeMode = CType(resources.GetObject("LabelOptKeyEmail.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LabelOptKeyEmail.Location = CType(resources.GetObject("LabelOptKeyEmail.Location"), System.Drawing.Point)
		Me.LabelOptKeyEmail.Name = "LabelOptKeyEmail"
		Me.LabelOptKeyEmail.RightToLeft = CType(resources.GetObject("LabelOptKeyEmail.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LabelOptKeyEmail.Size = CType(resources.GetObject("LabelOptKeyEmail.Size"), System.Drawing.Size)
		Me.LabelOptKeyEmail.TabIndex = CType(resources.GetObject("LabelOptKeyEmail.TabIndex"), Integer)
		Me.LabelOptKeyEmail.Text = resources.GetString("LabelOptKeyEmail.Text")
		Me.LabelOptKeyEmail.TextAlign = CType(resources.GetObject("LabelOptKeyEmail.TextAlign"), System.Drawing.ContentAlignment)
		Me.LabelOptKeyEmail.Visible = CType(resources.GetObject("LabelOptKeyEmail.Visible"), Boolean)
	End Sub
#End Region 

End Class
