<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class UserControlThemesSelector
    Inherits gallelin.UserControlLibrary.UserControlTemplate

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'UserControl Design Editor required by the Design Editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlThemesSelector))
        Me.LabelSelectTheme = New System.Windows.Forms.Label
        Me.ComboBoxThemes = New System.Windows.Forms.ComboBox
        Me.PictureBoxPreview = New System.Windows.Forms.PictureBox
        Me.LabelPreviewText = New System.Windows.Forms.Label
        Me.LabelThemeStyleMode = New System.Windows.Forms.Label
        Me.LabelGraphic = New System.Windows.Forms.Label
        Me.LabelThemeInfo = New System.Windows.Forms.Label
        Me.TextBoxGraphicValue = New System.Windows.Forms.TextBox
        Me.TextBoxThemeStyleModeValue = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelSelectTheme
        '
        Me.LabelSelectTheme.AccessibleDescription = resources.GetString("LabelSelectTheme.AccessibleDescription")
        Me.LabelSelectTheme.AccessibleName = resources.GetString("LabelSelectTheme.AccessibleName")
        Me.LabelSelectTheme.Anchor = CType(resources.GetObject("LabelSelectTheme.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelSelectTheme.AutoSize = CType(resources.GetObject("LabelSelectTheme.AutoSize"), Boolean)
        Me.LabelSelectTheme.Dock = CType(resources.GetObject("LabelSelectTheme.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelSelectTheme.Enabled = CType(resources.GetObject("LabelSelectTheme.Enabled"), Boolean)
        Me.LabelSelectTheme.Font = CType(resources.GetObject("LabelSelectTheme.Font"), System.Drawing.Font)
        Me.LabelSelectTheme.Image = CType(resources.GetObject("LabelSelectTheme.Image"), System.Drawing.Image)
        Me.LabelSelectTheme.ImageAlign = CType(resources.GetObject("LabelSelectTheme.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelSelectTheme.ImageIndex = CType(resources.GetObject("LabelSelectTheme.ImageIndex"), Integer)
        Me.LabelSelectTheme.ImeMode = CType(resources.GetObject("LabelSelectTheme.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelSelectTheme.Location = CType(resources.GetObject("LabelSelectTheme.Location"), System.Drawing.Point)
        Me.LabelSelectTheme.Name = "LabelSelectTheme"
        Me.LabelSelectTheme.RightToLeft = CType(resources.GetObject("LabelSelectTheme.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelSelectTheme.Size = CType(resources.GetObject("LabelSelectTheme.Size"), System.Drawing.Size)
        Me.LabelSelectTheme.TabIndex = CType(resources.GetObject("LabelSelectTheme.TabIndex"), Integer)
        Me.LabelSelectTheme.Text = resources.GetString("LabelSelectTheme.Text")
        Me.LabelSelectTheme.TextAlign = CType(resources.GetObject("LabelSelectTheme.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelSelectTheme.Visible = CType(resources.GetObject("LabelSelectTheme.Visible"), Boolean)
        '
        'ComboBoxThemes
        '
        Me.ComboBoxThemes.AccessibleDescription = resources.GetString("ComboBoxThemes.AccessibleDescription")
        Me.ComboBoxThemes.AccessibleName = resources.GetString("ComboBoxThemes.AccessibleName")
        Me.ComboBoxThemes.Anchor = CType(resources.GetObject("ComboBoxThemes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxThemes.BackgroundImage = CType(resources.GetObject("ComboBoxThemes.BackgroundImage"), System.Drawing.Image)
        Me.ComboBoxThemes.Dock = CType(resources.GetObject("ComboBoxThemes.Dock"), System.Windows.Forms.DockStyle)
        Me.ComboBoxThemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxThemes.Enabled = CType(resources.GetObject("ComboBoxThemes.Enabled"), Boolean)
        Me.ComboBoxThemes.Font = CType(resources.GetObject("ComboBoxThemes.Font"), System.Drawing.Font)
        Me.ComboBoxThemes.ImeMode = CType(resources.GetObject("ComboBoxThemes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ComboBoxThemes.IntegralHeight = CType(resources.GetObject("ComboBoxThemes.IntegralHeight"), Boolean)
        Me.ComboBoxThemes.ItemHeight = CType(resources.GetObject("ComboBoxThemes.ItemHeight"), Integer)
        Me.ComboBoxThemes.Location = CType(resources.GetObject("ComboBoxThemes.Location"), System.Drawing.Point)
        Me.ComboBoxThemes.MaxDropDownItems = CType(resources.GetObject("ComboBoxThemes.MaxDropDownItems"), Integer)
        Me.ComboBoxThemes.MaxLength = CType(resources.GetObject("ComboBoxThemes.MaxLength"), Integer)
        Me.ComboBoxThemes.Name = "ComboBoxThemes"
        Me.ComboBoxThemes.RightToLeft = CType(resources.GetObject("ComboBoxThemes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ComboBoxThemes.Size = CType(resources.GetObject("ComboBoxThemes.Size"), System.Drawing.Size)
        Me.ComboBoxThemes.TabIndex = CType(resources.GetObject("ComboBoxThemes.TabIndex"), Integer)
        Me.ComboBoxThemes.Text = resources.GetString("ComboBoxThemes.Text")
        Me.ComboBoxThemes.Visible = CType(resources.GetObject("ComboBoxThemes.Visible"), Boolean)
        '
        'PictureBoxPreview
        '
        Me.PictureBoxPreview.AccessibleDescription = resources.GetString("PictureBoxPreview.AccessibleDescription")
        Me.PictureBoxPreview.AccessibleName = resources.GetString("PictureBoxPreview.AccessibleName")
        Me.PictureBoxPreview.Anchor = CType(resources.GetObject("PictureBoxPreview.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxPreview.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBoxPreview.BackgroundImage = CType(resources.GetObject("PictureBoxPreview.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxPreview.Dock = CType(resources.GetObject("PictureBoxPreview.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxPreview.Enabled = CType(resources.GetObject("PictureBoxPreview.Enabled"), Boolean)
        Me.PictureBoxPreview.Font = CType(resources.GetObject("PictureBoxPreview.Font"), System.Drawing.Font)
        Me.PictureBoxPreview.Image = CType(resources.GetObject("PictureBoxPreview.Image"), System.Drawing.Image)
        Me.PictureBoxPreview.ImeMode = CType(resources.GetObject("PictureBoxPreview.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxPreview.Location = CType(resources.GetObject("PictureBoxPreview.Location"), System.Drawing.Point)
        Me.PictureBoxPreview.Name = "PictureBoxPreview"
        Me.PictureBoxPreview.RightToLeft = CType(resources.GetObject("PictureBoxPreview.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxPreview.Size = CType(resources.GetObject("PictureBoxPreview.Size"), System.Drawing.Size)
        Me.PictureBoxPreview.SizeMode = CType(resources.GetObject("PictureBoxPreview.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxPreview.TabIndex = CType(resources.GetObject("PictureBoxPreview.TabIndex"), Integer)
        Me.PictureBoxPreview.TabStop = False
        Me.PictureBoxPreview.Text = resources.GetString("PictureBoxPreview.Text")
        Me.PictureBoxPreview.Visible = CType(resources.GetObject("PictureBoxPreview.Visible"), Boolean)
        '
        'LabelPreviewText
        '
        Me.LabelPreviewText.AccessibleDescription = resources.GetString("LabelPreviewText.AccessibleDescription")
        Me.LabelPreviewText.AccessibleName = resources.GetString("LabelPreviewText.AccessibleName")
        Me.LabelPreviewText.Anchor = CType(resources.GetObject("LabelPreviewText.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelPreviewText.AutoSize = CType(resources.GetObject("LabelPreviewText.AutoSize"), Boolean)
        Me.LabelPreviewText.Dock = CType(resources.GetObject("LabelPreviewText.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelPreviewText.Enabled = CType(resources.GetObject("LabelPreviewText.Enabled"), Boolean)
        Me.LabelPreviewText.Font = CType(resources.GetObject("LabelPreviewText.Font"), System.Drawing.Font)
        Me.LabelPreviewText.Image = CType(resources.GetObject("LabelPreviewText.Image"), System.Drawing.Image)
        Me.LabelPreviewText.ImageAlign = CType(resources.GetObject("LabelPreviewText.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelPreviewText.ImageIndex = CType(resources.GetObject("LabelPreviewText.ImageIndex"), Integer)
        Me.LabelPreviewText.ImeMode = CType(resources.GetObject("LabelPreviewText.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelPreviewText.Location = CType(resources.GetObject("LabelPreviewText.Location"), System.Drawing.Point)
        Me.LabelPreviewText.Name = "LabelPreviewText"
        Me.LabelPreviewText.RightToLeft = CType(resources.GetObject("LabelPreviewText.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelPreviewText.Size = CType(resources.GetObject("LabelPreviewText.Size"), System.Drawing.Size)
        Me.LabelPreviewText.TabIndex = CType(resources.GetObject("LabelPreviewText.TabIndex"), Integer)
        Me.LabelPreviewText.Text = resources.GetString("LabelPreviewText.Text")
        Me.LabelPreviewText.TextAlign = CType(resources.GetObject("LabelPreviewText.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelPreviewText.Visible = CType(resources.GetObject("LabelPreviewText.Visible"), Boolean)
        '
        'LabelThemeStyleMode
        '
        Me.LabelThemeStyleMode.AccessibleDescription = resources.GetString("LabelThemeStyleMode.AccessibleDescription")
        Me.LabelThemeStyleMode.AccessibleName = resources.GetString("LabelThemeStyleMode.AccessibleName")
        Me.LabelThemeStyleMode.Anchor = CType(resources.GetObject("LabelThemeStyleMode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelThemeStyleMode.AutoSize = CType(resources.GetObject("LabelThemeStyleMode.AutoSize"), Boolean)
        Me.LabelThemeStyleMode.Dock = CType(resources.GetObject("LabelThemeStyleMode.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelThemeStyleMode.Enabled = CType(resources.GetObject("LabelThemeStyleMode.Enabled"), Boolean)
        Me.LabelThemeStyleMode.Font = CType(resources.GetObject("LabelThemeStyleMode.Font"), System.Drawing.Font)
        Me.LabelThemeStyleMode.Image = CType(resources.GetObject("LabelThemeStyleMode.Image"), System.Drawing.Image)
        Me.LabelThemeStyleMode.ImageAlign = CType(resources.GetObject("LabelThemeStyleMode.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelThemeStyleMode.ImageIndex = CType(resources.GetObject("LabelThemeStyleMode.ImageIndex"), Integer)
        Me.LabelThemeStyleMode.ImeMode = CType(resources.GetObject("LabelThemeStyleMode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelThemeStyleMode.Location = CType(resources.GetObject("LabelThemeStyleMode.Location"), System.Drawing.Point)
        Me.LabelThemeStyleMode.Name = "LabelThemeStyleMode"
        Me.LabelThemeStyleMode.RightToLeft = CType(resources.GetObject("LabelThemeStyleMode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelThemeStyleMode.Size = CType(resources.GetObject("LabelThemeStyleMode.Size"), System.Drawing.Size)
        Me.LabelThemeStyleMode.TabIndex = CType(resources.GetObject("LabelThemeStyleMode.TabIndex"), Integer)
        Me.LabelThemeStyleMode.Text = resources.GetString("LabelThemeStyleMode.Text")
        Me.LabelThemeStyleMode.TextAlign = CType(resources.GetObject("LabelThemeStyleMode.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelThemeStyleMode.Visible = CType(resources.GetObject("LabelThemeStyleMode.Visible"), Boolean)
        '
        'LabelGraphic
        '
        Me.LabelGraphic.AccessibleDescription = resources.GetString("LabelGraphic.AccessibleDescription")
        Me.LabelGraphic.AccessibleName = resources.GetString("LabelGraphic.AccessibleName")
        Me.LabelGraphic.Anchor = CType(resources.GetObject("LabelGraphic.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelGraphic.AutoSize = CType(resources.GetObject("LabelGraphic.AutoSize"), Boolean)
        Me.LabelGraphic.Dock = CType(resources.GetObject("LabelGraphic.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelGraphic.Enabled = CType(resources.GetObject("LabelGraphic.Enabled"), Boolean)
        Me.LabelGraphic.Font = CType(resources.GetObject("LabelGraphic.Font"), System.Drawing.Font)
        Me.LabelGraphic.Image = CType(resources.GetObject("LabelGraphic.Image"), System.Drawing.Image)
        Me.LabelGraphic.ImageAlign = CType(resources.GetObject("LabelGraphic.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelGraphic.ImageIndex = CType(resources.GetObject("LabelGraphic.ImageIndex"), Integer)
        Me.LabelGraphic.ImeMode = CType(resources.GetObject("LabelGraphic.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelGraphic.Location = CType(resources.GetObject("LabelGraphic.Location"), System.Drawing.Point)
        Me.LabelGraphic.Name = "LabelGraphic"
        Me.LabelGraphic.RightToLeft = CType(resources.GetObject("LabelGraphic.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelGraphic.Size = CType(resources.GetObject("LabelGraphic.Size"), System.Drawing.Size)
        Me.LabelGraphic.TabIndex = CType(resources.GetObject("LabelGraphic.TabIndex"), Integer)
        Me.LabelGraphic.Text = resources.GetString("LabelGraphic.Text")
        Me.LabelGraphic.TextAlign = CType(resources.GetObject("LabelGraphic.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelGraphic.Visible = CType(resources.GetObject("LabelGraphic.Visible"), Boolean)
        '
        'LabelThemeInfo
        '
        Me.LabelThemeInfo.AccessibleDescription = resources.GetString("LabelThemeInfo.AccessibleDescription")
        Me.LabelThemeInfo.AccessibleName = resources.GetString("LabelThemeInfo.AccessibleName")
        Me.LabelThemeInfo.Anchor = CType(resources.GetObject("LabelThemeInfo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelThemeInfo.AutoSize = CType(resources.GetObject("LabelThemeInfo.AutoSize"), Boolean)
        Me.LabelThemeInfo.Dock = CType(resources.GetObject("LabelThemeInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelThemeInfo.Enabled = CType(resources.GetObject("LabelThemeInfo.Enabled"), Boolean)
        Me.LabelThemeInfo.Font = CType(resources.GetObject("LabelThemeInfo.Font"), System.Drawing.Font)
        Me.LabelThemeInfo.Image = CType(resources.GetObject("LabelThemeInfo.Image"), System.Drawing.Image)
        Me.LabelThemeInfo.ImageAlign = CType(resources.GetObject("LabelThemeInfo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelThemeInfo.ImageIndex = CType(resources.GetObject("LabelThemeInfo.ImageIndex"), Integer)
        Me.LabelThemeInfo.ImeMode = CType(resources.GetObject("LabelThemeInfo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelThemeInfo.Location = CType(resources.GetObject("LabelThemeInfo.Location"), System.Drawing.Point)
        Me.LabelThemeInfo.Name = "LabelThemeInfo"
        Me.LabelThemeInfo.RightToLeft = CType(resources.GetObject("LabelThemeInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelThemeInfo.Size = CType(resources.GetObject("LabelThemeInfo.Size"), System.Drawing.Size)
        Me.LabelThemeInfo.TabIndex = CType(resources.GetObject("LabelThemeInfo.TabIndex"), Integer)
        Me.LabelThemeInfo.Text = resources.GetString("LabelThemeInfo.Text")
        Me.LabelThemeInfo.TextAlign = CType(resources.GetObject("LabelThemeInfo.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelThemeInfo.Visible = CType(resources.GetObject("LabelThemeInfo.Visible"), Boolean)
        '
        'TextBoxGraphicValue
        '
        Me.TextBoxGraphicValue.AccessibleDescription = resources.GetString("TextBoxGraphicValue.AccessibleDescription")
        Me.TextBoxGraphicValue.AccessibleName = resources.GetString("TextBoxGraphicValue.AccessibleName")
        Me.TextBoxGraphicValue.Anchor = CType(resources.GetObject("TextBoxGraphicValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBoxGraphicValue.AutoSize = CType(resources.GetObject("TextBoxGraphicValue.AutoSize"), Boolean)
        Me.TextBoxGraphicValue.BackColor = System.Drawing.Color.White
        Me.TextBoxGraphicValue.BackgroundImage = CType(resources.GetObject("TextBoxGraphicValue.BackgroundImage"), System.Drawing.Image)
        Me.TextBoxGraphicValue.Dock = CType(resources.GetObject("TextBoxGraphicValue.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBoxGraphicValue.Enabled = CType(resources.GetObject("TextBoxGraphicValue.Enabled"), Boolean)
        Me.TextBoxGraphicValue.Font = CType(resources.GetObject("TextBoxGraphicValue.Font"), System.Drawing.Font)
        Me.TextBoxGraphicValue.ImeMode = CType(resources.GetObject("TextBoxGraphicValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBoxGraphicValue.Location = CType(resources.GetObject("TextBoxGraphicValue.Location"), System.Drawing.Point)
        Me.TextBoxGraphicValue.MaxLength = CType(resources.GetObject("TextBoxGraphicValue.MaxLength"), Integer)
        Me.TextBoxGraphicValue.Multiline = CType(resources.GetObject("TextBoxGraphicValue.Multiline"), Boolean)
        Me.TextBoxGraphicValue.Name = "TextBoxGraphicValue"
        Me.TextBoxGraphicValue.PasswordChar = CType(resources.GetObject("TextBoxGraphicValue.PasswordChar"), Char)
        Me.TextBoxGraphicValue.RightToLeft = CType(resources.GetObject("TextBoxGraphicValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBoxGraphicValue.ScrollBars = CType(resources.GetObject("TextBoxGraphicValue.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBoxGraphicValue.Size = CType(resources.GetObject("TextBoxGraphicValue.Size"), System.Drawing.Size)
        Me.TextBoxGraphicValue.TabIndex = CType(resources.GetObject("TextBoxGraphicValue.TabIndex"), Integer)
        Me.TextBoxGraphicValue.Text = resources.GetString("TextBoxGraphicValue.Text")
        Me.TextBoxGraphicValue.TextAlign = CType(resources.GetObject("TextBoxGraphicValue.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBoxGraphicValue.Visible = CType(resources.GetObject("TextBoxGraphicValue.Visible"), Boolean)
        Me.TextBoxGraphicValue.WordWrap = CType(resources.GetObject("TextBoxGraphicValue.WordWrap"), Boolean)
        '
        'TextBoxThemeStyleModeValue
        '
        Me.TextBoxThemeStyleModeValue.AccessibleDescription = resources.GetString("TextBoxThemeStyleModeValue.AccessibleDescription")
        Me.TextBoxThemeStyleModeValue.AccessibleName = resources.GetString("TextBoxThemeStyleModeValue.AccessibleName")
        Me.TextBoxThemeStyleModeValue.Anchor = CType(resources.GetObject("TextBoxThemeStyleModeValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBoxThemeStyleModeValue.AutoSize = CType(resources.GetObject("TextBoxThemeStyleModeValue.AutoSize"), Boolean)
        Me.TextBoxThemeStyleModeValue.BackColor = System.Drawing.Color.White
        Me.TextBoxThemeStyleModeValue.BackgroundImage = CType(resources.GetObject("TextBoxThemeStyleModeValue.BackgroundImage"), System.Drawing.Image)
        Me.TextBoxThemeStyleModeValue.Dock = CType(resources.GetObject("TextBoxThemeStyleModeValue.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBoxThemeStyleModeValue.Enabled = CType(resources.GetObject("TextBoxThemeStyleModeValue.Enabled"), Boolean)
        Me.TextBoxThemeStyleModeValue.Font = CType(resources.GetObject("TextBoxThemeStyleModeValue.Font"), System.Drawing.Font)
        Me.TextBoxThemeStyleModeValue.ImeMode = CType(resources.GetObject("TextBoxThemeStyleModeValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBoxThemeStyleModeValue.Location = CType(resources.GetObject("TextBoxThemeStyleModeValue.Location"), System.Drawing.Point)
        Me.TextBoxThemeStyleModeValue.MaxLength = CType(resources.GetObject("TextBoxThemeStyleModeValue.MaxLength"), Integer)
        Me.TextBoxThemeStyleModeValue.Multiline = CType(resources.GetObject("TextBoxThemeStyleModeValue.Multiline"), Boolean)
        Me.TextBoxThemeStyleModeValue.Name = "TextBoxThemeStyleModeValue"
        Me.TextBoxThemeStyleModeValue.PasswordChar = CType(resources.GetObject("TextBoxThemeStyleModeValue.PasswordChar"), Char)
        Me.TextBoxThemeStyleModeValue.RightToLeft = CType(resources.GetObject("TextBoxThemeStyleModeValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBoxThemeStyleModeValue.ScrollBars = CType(resources.GetObject("TextBoxThemeStyleModeValue.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBoxThemeStyleModeValue.Size = CType(resources.GetObject("TextBoxThemeStyleModeValue.Size"), System.Drawing.Size)
        Me.TextBoxThemeStyleModeValue.TabIndex = CType(resources.GetObject("TextBoxThemeStyleModeValue.TabIndex"), Integer)
        Me.TextBoxThemeStyleModeValue.Text = resources.GetString("TextBoxThemeStyleModeValue.Text")
        Me.TextBoxThemeStyleModeValue.TextAlign = CType(resources.GetObject("TextBoxThemeStyleModeValue.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBoxThemeStyleModeValue.Visible = CType(resources.GetObject("TextBoxThemeStyleModeValue.Visible"), Boolean)
        Me.TextBoxThemeStyleModeValue.WordWrap = CType(resources.GetObject("TextBoxThemeStyleModeValue.WordWrap"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.LabelThemeInfo)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'UserControlThemesSelector
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBoxThemeStyleModeValue)
        Me.Controls.Add(Me.TextBoxGraphicValue)
        Me.Controls.Add(Me.LabelPreviewText)
        Me.Controls.Add(Me.PictureBoxPreview)
        Me.Controls.Add(Me.ComboBoxThemes)
        Me.Controls.Add(Me.LabelSelectTheme)
        Me.Controls.Add(Me.LabelThemeStyleMode)
        Me.Controls.Add(Me.LabelGraphic)
        Me.Description = resources.GetString("$this.Description")
        Me.DisplayName = resources.GetString("$this.DisplayName")
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "UserControlThemesSelector"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelSelectTheme As System.Windows.Forms.Label
    Friend WithEvents ComboBoxThemes As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBoxPreview As System.Windows.Forms.PictureBox
    Friend WithEvents LabelPreviewText As System.Windows.Forms.Label
    Friend WithEvents LabelGraphic As System.Windows.Forms.Label
    Friend WithEvents LabelThemeInfo As System.Windows.Forms.Label
    Friend WithEvents LabelThemeStyleMode As System.Windows.Forms.Label
    Friend WithEvents TextBoxGraphicValue As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxThemeStyleModeValue As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
