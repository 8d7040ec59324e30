<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormLicense
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PaperKeyControlForPG As PaperKeyControl
    Friend WithEvents LabelControlName As System.Windows.Forms.Label
    Friend WithEvents PictureBoxSunetLogo As System.Windows.Forms.PictureBox
    Friend WithEvents PanelContainer As System.Windows.Forms.Panel
    Friend WithEvents LabelDemoInfo As System.Windows.Forms.Label
    Friend WithEvents BlendPanelBackground As VbPowerPack.BlendPanel
    Friend WithEvents LabelPlsEnterPaperKey As System.Windows.Forms.Label
    Friend WithEvents ImageButtonSave As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents ImageButtonCancel As gallelin.UserControlLibrary.ImageButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormLicense))
        Me.PaperKeyControlForPG = New pcGuardITEnterpriseManager.PaperKeyControl
        Me.BlendPanelBackground = New VbPowerPack.BlendPanel
        Me.LabelControlName = New System.Windows.Forms.Label
        Me.PictureBoxSunetLogo = New System.Windows.Forms.PictureBox
        Me.PanelContainer = New System.Windows.Forms.Panel
        Me.LabelDemoInfo = New System.Windows.Forms.Label
        Me.LabelPlsEnterPaperKey = New System.Windows.Forms.Label
        Me.ImageButtonCancel = New gallelin.UserControlLibrary.ImageButton
        Me.ImageButtonSave = New gallelin.UserControlLibrary.ImageButton
        Me.BlendPanelBackground.SuspendLayout()
        Me.PanelContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'PaperKeyControlForPG
        '
        Me.PaperKeyControlForPG.AccessibleDescription = resources.GetString("PaperKeyControlForPG.AccessibleDescription")
        Me.PaperKeyControlForPG.AccessibleName = resources.GetString("PaperKeyControlForPG.AccessibleName")
        Me.PaperKeyControlForPG.Anchor = CType(resources.GetObject("PaperKeyControlForPG.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PaperKeyControlForPG.AutoScroll = CType(resources.GetObject("PaperKeyControlForPG.AutoScroll"), Boolean)
        Me.PaperKeyControlForPG.AutoScrollMargin = CType(resources.GetObject("PaperKeyControlForPG.AutoScrollMargin"), System.Drawing.Size)
        Me.PaperKeyControlForPG.AutoScrollMinSize = CType(resources.GetObject("PaperKeyControlForPG.AutoScrollMinSize"), System.Drawing.Size)
        Me.PaperKeyControlForPG.BackgroundImage = CType(resources.GetObject("PaperKeyControlForPG.BackgroundImage"), System.Drawing.Image)
        Me.PaperKeyControlForPG.Dock = CType(resources.GetObject("PaperKeyControlForPG.Dock"), System.Windows.Forms.DockStyle)
        Me.PaperKeyControlForPG.Enabled = CType(resources.GetObject("PaperKeyControlForPG.Enabled"), Boolean)
        Me.PaperKeyControlForPG.Font = CType(resources.GetObject("PaperKeyControlForPG.Font"), System.Drawing.Font)
        Me.PaperKeyControlForPG.ImeMode = CType(resources.GetObject("PaperKeyControlForPG.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PaperKeyControlForPG.Location = CType(resources.GetObject("PaperKeyControlForPG.Location"), System.Drawing.Point)
        Me.PaperKeyControlForPG.Name = "PaperKeyControlForPG"
        Me.PaperKeyControlForPG.RightToLeft = CType(resources.GetObject("PaperKeyControlForPG.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PaperKeyControlForPG.Size = CType(resources.GetObject("PaperKeyControlForPG.Size"), System.Drawing.Size)
        Me.PaperKeyControlForPG.TabIndex = CType(resources.GetObject("PaperKeyControlForPG.TabIndex"), Integer)
        Me.PaperKeyControlForPG.Visible = CType(resources.GetObject("PaperKeyControlForPG.Visible"), Boolean)
        '
        'BlendPanelBackground
        '
        Me.BlendPanelBackground.AccessibleDescription = resources.GetString("BlendPanelBackground.AccessibleDescription")
        Me.BlendPanelBackground.AccessibleName = resources.GetString("BlendPanelBackground.AccessibleName")
        Me.BlendPanelBackground.Anchor = CType(resources.GetObject("BlendPanelBackground.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BlendPanelBackground.AutoScroll = CType(resources.GetObject("BlendPanelBackground.AutoScroll"), Boolean)
        Me.BlendPanelBackground.AutoScrollMargin = CType(resources.GetObject("BlendPanelBackground.AutoScrollMargin"), System.Drawing.Size)
        Me.BlendPanelBackground.AutoScrollMinSize = CType(resources.GetObject("BlendPanelBackground.AutoScrollMinSize"), System.Drawing.Size)
        Me.BlendPanelBackground.BackgroundImage = CType(resources.GetObject("BlendPanelBackground.BackgroundImage"), System.Drawing.Image)
        Me.BlendPanelBackground.Blend = CType(resources.GetObject("BlendPanelBackground.Blend"), VbPowerPack.BlendFill)
        Me.BlendPanelBackground.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BlendPanelBackground.Controls.Add(Me.ImageButtonCancel)
        Me.BlendPanelBackground.Controls.Add(Me.ImageButtonSave)
        Me.BlendPanelBackground.Controls.Add(Me.LabelControlName)
        Me.BlendPanelBackground.Controls.Add(Me.PictureBoxSunetLogo)
        Me.BlendPanelBackground.Controls.Add(Me.PanelContainer)
        Me.BlendPanelBackground.Dock = CType(resources.GetObject("BlendPanelBackground.Dock"), System.Windows.Forms.DockStyle)
        Me.BlendPanelBackground.Enabled = CType(resources.GetObject("BlendPanelBackground.Enabled"), Boolean)
        Me.BlendPanelBackground.Font = CType(resources.GetObject("BlendPanelBackground.Font"), System.Drawing.Font)
        Me.BlendPanelBackground.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BlendPanelBackground.ImeMode = CType(resources.GetObject("BlendPanelBackground.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BlendPanelBackground.Location = CType(resources.GetObject("BlendPanelBackground.Location"), System.Drawing.Point)
        Me.BlendPanelBackground.Name = "BlendPanelBackground"
        Me.BlendPanelBackground.RightToLeft = CType(resources.GetObject("BlendPanelBackground.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BlendPanelBackground.Size = CType(resources.GetObject("BlendPanelBackground.Size"), System.Drawing.Size)
        Me.BlendPanelBackground.TabIndex = CType(resources.GetObject("BlendPanelBackground.TabIndex"), Integer)
        Me.BlendPanelBackground.Text = resources.GetString("BlendPanelBackground.Text")
        Me.BlendPanelBackground.Visible = CType(resources.GetObject("BlendPanelBackground.Visible"), Boolean)
        '
        'LabelControlName
        '
        Me.LabelControlName.AccessibleDescription = resources.GetString("LabelControlName.AccessibleDescription")
        Me.LabelControlName.AccessibleName = resources.GetString("LabelControlName.AccessibleName")
        Me.LabelControlName.Anchor = CType(resources.GetObject("LabelControlName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelControlName.AutoSize = CType(resources.GetObject("LabelControlName.AutoSize"), Boolean)
        Me.LabelControlName.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LabelControlName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelControlName.Dock = CType(resources.GetObject("LabelControlName.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelControlName.Enabled = CType(resources.GetObject("LabelControlName.Enabled"), Boolean)
        Me.LabelControlName.Font = CType(resources.GetObject("LabelControlName.Font"), System.Drawing.Font)
        Me.LabelControlName.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelControlName.Image = CType(resources.GetObject("LabelControlName.Image"), System.Drawing.Image)
        Me.LabelControlName.ImageAlign = CType(resources.GetObject("LabelControlName.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelControlName.ImageIndex = CType(resources.GetObject("LabelControlName.ImageIndex"), Integer)
        Me.LabelControlName.ImeMode = CType(resources.GetObject("LabelControlName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelControlName.Location = CType(resources.GetObject("LabelControlName.Location"), System.Drawing.Point)
        Me.LabelControlName.Name = "LabelControlName"
        Me.LabelControlName.RightToLeft = CType(resources.GetObject("LabelControlName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelControlName.Size = CType(resources.GetObject("LabelControlName.Size"), System.Drawing.Size)
        Me.LabelControlName.TabIndex = CType(resources.GetObject("LabelControlName.TabIndex"), Integer)
        Me.LabelControlName.Text = resources.GetString("LabelControlName.Text")
        Me.LabelControlName.TextAlign = CType(resources.GetObject("LabelControlName.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelControlName.Visible = CType(resources.GetObject("LabelControlName.Visible"), Boolean)
        '
        'PictureBoxSunetLogo
        '
        Me.PictureBoxSunetLogo.AccessibleDescription = resources.GetString("PictureBoxSunetLogo.AccessibleDescription")
        Me.PictureBoxSunetLogo.AccessibleName = resources.GetString("PictureBoxSunetLogo.AccessibleName")
        Me.PictureBoxSunetLogo.Anchor = CType(resources.GetObject("PictureBoxSunetLogo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxSunetLogo.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxSunetLogo.BackgroundImage = CType(resources.GetObject("PictureBoxSunetLogo.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxSunetLogo.Dock = CType(resources.GetObject("PictureBoxSunetLogo.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxSunetLogo.Enabled = CType(resources.GetObject("PictureBoxSunetLogo.Enabled"), Boolean)
        Me.PictureBoxSunetLogo.Font = CType(resources.GetObject("PictureBoxSunetLogo.Font"), System.Drawing.Font)
        Me.PictureBoxSunetLogo.Image = CType(resources.GetObject("PictureBoxSunetLogo.Image"), System.Drawing.Image)
        Me.PictureBoxSunetLogo.ImeMode = CType(resources.GetObject("PictureBoxSunetLogo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxSunetLogo.Location = CType(resources.GetObject("PictureBoxSunetLogo.Location"), System.Drawing.Point)
        Me.PictureBoxSunetLogo.Name = "PictureBoxSunetLogo"
        Me.PictureBoxSunetLogo.RightToLeft = CType(resources.GetObject("PictureBoxSunetLogo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxSunetLogo.Size = CType(resources.GetObject("PictureBoxSunetLogo.Size"), System.Drawing.Size)
        Me.PictureBoxSunetLogo.SizeMode = CType(resources.GetObject("PictureBoxSunetLogo.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxSunetLogo.TabIndex = CType(resources.GetObject("PictureBoxSunetLogo.TabIndex"), Integer)
        Me.PictureBoxSunetLogo.TabStop = False
        Me.PictureBoxSunetLogo.Text = resources.GetString("PictureBoxSunetLogo.Text")
        Me.PictureBoxSunetLogo.Visible = CType(resources.GetObject("PictureBoxSunetLogo.Visible"), Boolean)
        '
        'PanelContainer
        '
        Me.PanelContainer.AccessibleDescription = resources.GetString("PanelContainer.AccessibleDescription")
        Me.PanelContainer.AccessibleName = resources.GetString("PanelContainer.AccessibleName")
        Me.PanelContainer.Anchor = CType(resources.GetObject("PanelContainer.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelContainer.AutoScroll = CType(resources.GetObject("PanelContainer.AutoScroll"), Boolean)
        Me.PanelContainer.AutoScrollMargin = CType(resources.GetObject("PanelContainer.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelContainer.AutoScrollMinSize = CType(resources.GetObject("PanelContainer.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelContainer.BackColor = System.Drawing.Color.Transparent
        Me.PanelContainer.BackgroundImage = CType(resources.GetObject("PanelContainer.BackgroundImage"), System.Drawing.Image)
        Me.PanelContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelContainer.Controls.Add(Me.LabelDemoInfo)
        Me.PanelContainer.Controls.Add(Me.PaperKeyControlForPG)
        Me.PanelContainer.Controls.Add(Me.LabelPlsEnterPaperKey)
        Me.PanelContainer.Dock = CType(resources.GetObject("PanelContainer.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelContainer.Enabled = CType(resources.GetObject("PanelContainer.Enabled"), Boolean)
        Me.PanelContainer.Font = CType(resources.GetObject("PanelContainer.Font"), System.Drawing.Font)
        Me.PanelContainer.ImeMode = CType(resources.GetObject("PanelContainer.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelContainer.Location = CType(resources.GetObject("PanelContainer.Location"), System.Drawing.Point)
        Me.PanelContainer.Name = "PanelContainer"
        Me.PanelContainer.RightToLeft = CType(resources.GetObject("PanelContainer.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelContainer.Size = CType(resources.GetObject("PanelContainer.Size"), System.Drawing.Size)
        Me.PanelContainer.TabIndex = CType(resources.GetObject("PanelContainer.TabIndex"), Integer)
        Me.PanelContainer.Text = resources.GetString("PanelContainer.Text")
        Me.PanelContainer.Visible = CType(resources.GetObject("PanelContainer.Visible"), Boolean)
        '
        'LabelDemoInfo
        '
        Me.LabelDemoInfo.AccessibleDescription = resources.GetString("LabelDemoInfo.AccessibleDescription")
        Me.LabelDemoInfo.AccessibleName = resources.GetString("LabelDemoInfo.AccessibleName")
        Me.LabelDemoInfo.Anchor = CType(resources.GetObject("LabelDemoInfo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelDemoInfo.AutoSize = CType(resources.GetObject("LabelDemoInfo.AutoSize"), Boolean)
        Me.LabelDemoInfo.BackColor = System.Drawing.Color.White
        Me.LabelDemoInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelDemoInfo.Dock = CType(resources.GetObject("LabelDemoInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelDemoInfo.Enabled = CType(resources.GetObject("LabelDemoInfo.Enabled"), Boolean)
        Me.LabelDemoInfo.Font = CType(resources.GetObject("LabelDemoInfo.Font"), System.Drawing.Font)
        Me.LabelDemoInfo.Image = CType(resources.GetObject("LabelDemoInfo.Image"), System.Drawing.Image)
        Me.LabelDemoInfo.ImageAlign = CType(resources.GetObject("LabelDemoInfo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelDemoInfo.ImageIndex = CType(resources.GetObject("LabelDemoInfo.ImageIndex"), Integer)
        Me.LabelDemoInfo.ImeMode = CType(resources.GetObject("LabelDemoInfo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelDemoInfo.Location = CType(resources.GetObject("LabelDemoInfo.Location"), System.Drawing.Point)
        Me.LabelDemoInfo.Name = "LabelDemoInfo"
        Me.LabelDemoInfo.RightToLeft = CType(resources.GetObject("LabelDemoInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelDemoInfo.Size = CType(resources.GetObject("LabelDemoInfo.Size"), System.Drawing.Size)
        Me.LabelDemoInfo.TabIndex = CType(resources.GetObject("LabelDemoInfo.TabIndex"), Integer)
        Me.LabelDemoInfo.Text = resources.GetString("LabelDemoInfo.Text")
        Me.LabelDemoInfo.TextAlign = CType(resources.GetObject("LabelDemoInfo.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelDemoInfo.Visible = CType(resources.GetObject("LabelDemoInfo.Visible"), Boolean)
        '
        'LabelPlsEnterPaperKey
        '
        Me.LabelPlsEnterPaperKey.AccessibleDescription = resources.GetString("LabelPlsEnterPaperKey.AccessibleDescription")
        Me.LabelPlsEnterPaperKey.AccessibleName = resources.GetString("LabelPlsEnterPaperKey.AccessibleName")
        Me.LabelPlsEnterPaperKey.Anchor = CType(resources.GetObject("LabelPlsEnterPaperKey.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelPlsEnterPaperKey.AutoSize = CType(resources.GetObject("LabelPlsEnterPaperKey.AutoSize"), Boolean)
        Me.LabelPlsEnterPaperKey.Dock = CType(resources.GetObject("LabelPlsEnterPaperKey.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelPlsEnterPaperKey.Enabled = CType(resources.GetObject("LabelPlsEnterPaperKey.Enabled"), Boolean)
        Me.LabelPlsEnterPaperKey.Font = CType(resources.GetObject("LabelPlsEnterPaperKey.Font"), System.Drawing.Font)
        Me.LabelPlsEnterPaperKey.Image = CType(resources.GetObject("LabelPlsEnterPaperKey.Image"), System.Drawing.Image)
        Me.LabelPlsEnterPaperKey.ImageAlign = CType(resources.GetObject("LabelPlsEnterPaperKey.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelPlsEnterPaperKey.ImageIndex = CType(resources.GetObject("LabelPlsEnterPaperKey.ImageIndex"), Integer)
        Me.LabelPlsEnterPaperKey.ImeMode = CType(resources.GetObject("LabelPlsEnterPaperKey.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelPlsEnterPaperKey.Location = CType(resources.GetObject("LabelPlsEnterPaperKey.Location"), System.Drawing.Point)
        Me.LabelPlsEnterPaperKey.Name = "LabelPlsEnterPaperKey"
        Me.LabelPlsEnterPaperKey.RightToLeft = CType(resources.GetObject("LabelPlsEnterPaperKey.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelPlsEnterPaperKey.Size = CType(resources.GetObject("LabelPlsEnterPaperKey.Size"), System.Drawing.Size)
        Me.LabelPlsEnterPaperKey.TabIndex = CType(resources.GetObject("LabelPlsEnterPaperKey.TabIndex"), Integer)
        Me.LabelPlsEnterPaperKey.Text = resources.GetString("LabelPlsEnterPaperKey.Text")
        Me.LabelPlsEnterPaperKey.TextAlign = CType(resources.GetObject("LabelPlsEnterPaperKey.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelPlsEnterPaperKey.Visible = CType(resources.GetObject("LabelPlsEnterPaperKey.Visible"), Boolean)
        '
        'ImageButtonCancel
        '
        Me.ImageButtonCancel.AccessibleDescription = resources.GetString("ImageButtonCancel.AccessibleDescription")
        Me.ImageButtonCancel.AccessibleName = resources.GetString("ImageButtonCancel.AccessibleName")
        Me.ImageButtonCancel.Anchor = CType(resources.GetObject("ImageButtonCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ImageButtonCancel.AutoScroll = CType(resources.GetObject("ImageButtonCancel.AutoScroll"), Boolean)
        Me.ImageButtonCancel.AutoScrollMargin = CType(resources.GetObject("ImageButtonCancel.AutoScrollMargin"), System.Drawing.Size)
        Me.ImageButtonCancel.AutoScrollMinSize = CType(resources.GetObject("ImageButtonCancel.AutoScrollMinSize"), System.Drawing.Size)
        Me.ImageButtonCancel.BackColor = System.Drawing.Color.Transparent
        Me.ImageButtonCancel.BackgroundImage = CType(resources.GetObject("ImageButtonCancel.BackgroundImage"), System.Drawing.Image)
        Me.ImageButtonCancel.Dock = CType(resources.GetObject("ImageButtonCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.ImageButtonCancel.Enabled = CType(resources.GetObject("ImageButtonCancel.Enabled"), Boolean)
        Me.ImageButtonCancel.Font = CType(resources.GetObject("ImageButtonCancel.Font"), System.Drawing.Font)
        Me.ImageButtonCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImageButtonCancel.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.User
        Me.ImageButtonCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ImageButtonCancel.ImageHover = Nothing
        Me.ImageButtonCancel.ImageNormal = Nothing
        Me.ImageButtonCancel.ImagePressed = Nothing
        Me.ImageButtonCancel.ImeMode = CType(resources.GetObject("ImageButtonCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ImageButtonCancel.Location = CType(resources.GetObject("ImageButtonCancel.Location"), System.Drawing.Point)
        Me.ImageButtonCancel.Name = "ImageButtonCancel"
        Me.ImageButtonCancel.RightToLeft = CType(resources.GetObject("ImageButtonCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ImageButtonCancel.Size = CType(resources.GetObject("ImageButtonCancel.Size"), System.Drawing.Size)
        Me.ImageButtonCancel.TabIndex = CType(resources.GetObject("ImageButtonCancel.TabIndex"), Integer)
        Me.ImageButtonCancel.Text = resources.GetString("ImageButtonCancel.Text")
        Me.ImageButtonCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ImageButtonCancel.Visible = CType(resources.GetObject("ImageButtonCancel.Visible"), Boolean)
        '
        'ImageButtonSave
        '
        Me.ImageButtonSave.AccessibleDescription = resources.GetString("ImageButtonSave.AccessibleDescription")
        Me.ImageButtonSave.AccessibleName = resources.GetString("ImageButtonSave.AccessibleName")
        Me.ImageButtonSave.Anchor = CType(resources.GetObject("ImageButtonSave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ImageButtonSave.AutoScroll = CType(resources.GetObject("ImageButtonSave.AutoScroll"), Boolean)
        Me.ImageButtonSave.AutoScrollMargin = CType(resources.GetObject("ImageButtonSave.AutoScrollMargin"), System.Drawing.Size)
        Me.ImageButtonSave.AutoScrollMinSize = CType(resources.GetObject("ImageButtonSave.AutoScrollMinSize"), System.Drawing.Size)
        Me.ImageButtonSave.BackColor = System.Drawing.Color.Transparent
        Me.ImageButtonSave.BackgroundImage = CType(resources.GetObject("ImageButtonSave.BackgroundImage"), System.Drawing.Image)
        Me.ImageButtonSave.Dock = CType(resources.GetObject("ImageButtonSave.Dock"), System.Windows.Forms.DockStyle)
        Me.ImageButtonSave.Enabled = CType(resources.GetObject("ImageButtonSave.Enabled"), Boolean)
        Me.ImageButtonSave.Font = CType(resources.GetObject("ImageButtonSave.Font"), System.Drawing.Font)
        Me.ImageButtonSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImageButtonSave.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.User
        Me.ImageButtonSave.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ImageButtonSave.ImageHover = Nothing
        Me.ImageButtonSave.ImageNormal = Nothing
        Me.ImageButtonSave.ImagePressed = Nothing
        Me.ImageButtonSave.ImeMode = CType(resources.GetObject("ImageButtonSave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ImageButtonSave.Location = CType(resources.GetObject("ImageButtonSave.Location"), System.Drawing.Point)
        Me.ImageButtonSave.Name = "ImageButtonSave"
        Me.ImageButtonSave.RightToLeft = CType(resources.GetObject("ImageButtonSave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ImageButtonSave.Size = CType(resources.GetObject("ImageButtonSave.Size"), System.Drawing.Size)
        Me.ImageButtonSave.TabIndex = CType(resources.GetObject("ImageButtonSave.TabIndex"), Integer)
        Me.ImageButtonSave.Text = resources.GetString("ImageButtonSave.Text")
        Me.ImageButtonSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ImageButtonSave.Visible = CType(resources.GetObject("ImageButtonSave.Visible"), Boolean)
        '
        'FormLicense
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.BlendPanelBackground)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormLicense"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.BlendPanelBackground.ResumeLayout(False)
        Me.PanelContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
