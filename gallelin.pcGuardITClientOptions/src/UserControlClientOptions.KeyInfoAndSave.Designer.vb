Imports System.Text
Imports Microsoft.Win32
Imports gallelin.pcGuardITCommon
Imports gallelin.pcGuardITThemesSelector

Partial Public Class UserControlClientOptions
    Inherits gallelin.UserControlLibrary.UserControlTemplate

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeKeyInfoAndSaveControls()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlClientOptions))
        Me.LabelOptionsKeyDescr.AccessibleDescription = resources.GetString("LabelOptionsKeyDescr.AccessibleDescription")
        Me.LabelOptionsKeyDescr.AccessibleName = resources.GetString("LabelOptionsKeyDescr.AccessibleName")
        Me.LabelOptionsKeyDescr.Anchor = CType(resources.GetObject("LabelOptionsKeyDescr.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelOptionsKeyDescr.AutoSize = CType(resources.GetObject("LabelOptionsKeyDescr.AutoSize"), Boolean)
        Me.LabelOptionsKeyDescr.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LabelOptionsKeyDescr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelOptionsKeyDescr.Dock = CType(resources.GetObject("LabelOptionsKeyDescr.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelOptionsKeyDescr.Enabled = CType(resources.GetObject("LabelOptionsKeyDescr.Enabled"), Boolean)
        Me.LabelOptionsKeyDescr.Font = CType(resources.GetObject("LabelOptionsKeyDescr.Font"), System.Drawing.Font)
        Me.LabelOptionsKeyDescr.ForeColor = System.Drawing.Color.Black
        Me.LabelOptionsKeyDescr.Image = CType(resources.GetObject("LabelOptionsKeyDescr.Image"), System.Drawing.Image)
        Me.LabelOptionsKeyDescr.ImageAlign = CType(resources.GetObject("LabelOptionsKeyDescr.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelOptionsKeyDescr.ImageIndex = CType(resources.GetObject("LabelOptionsKeyDescr.ImageIndex"), Integer)
        Me.LabelOptionsKeyDescr.ImeMode = CType(resources.GetObject("LabelOptionsKeyDescr.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelOptionsKeyDescr.Location = CType(resources.GetObject("LabelOptionsKeyDescr.Location"), System.Drawing.Point)
        Me.LabelOptionsKeyDescr.Name = "LabelOptionsKeyDescr"
        Me.LabelOptionsKeyDescr.RightToLeft = CType(resources.GetObject("LabelOptionsKeyDescr.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelOptionsKeyDescr.Size = CType(resources.GetObject("LabelOptionsKeyDescr.Size"), System.Drawing.Size)
        Me.LabelOptionsKeyDescr.TabIndex = CType(resources.GetObject("LabelOptionsKeyDescr.TabIndex"), Integer)
        Me.LabelOptionsKeyDescr.Text = resources.GetString("LabelOptionsKeyDescr.Text")
        Me.LabelOptionsKeyDescr.TextAlign = CType(resources.GetObject("LabelOptionsKeyDescr.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelOptionsKeyDescr.Visible = CType(resources.GetObject("LabelOptionsKeyDescr.Visible"), Boolean)
        Me.PictureBoxOptionsKeyInfo.AccessibleDescription = resources.GetString("PictureBoxOptionsKeyInfo.AccessibleDescription")
        Me.PictureBoxOptionsKeyInfo.AccessibleName = resources.GetString("PictureBoxOptionsKeyInfo.AccessibleName")
        Me.PictureBoxOptionsKeyInfo.Anchor = CType(resources.GetObject("PictureBoxOptionsKeyInfo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxOptionsKeyInfo.BackgroundImage = CType(resources.GetObject("PictureBoxOptionsKeyInfo.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxOptionsKeyInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxOptionsKeyInfo.Dock = CType(resources.GetObject("PictureBoxOptionsKeyInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxOptionsKeyInfo.Enabled = CType(resources.GetObject("PictureBoxOptionsKeyInfo.Enabled"), Boolean)
        Me.PictureBoxOptionsKeyInfo.Font = CType(resources.GetObject("PictureBoxOptionsKeyInfo.Font"), System.Drawing.Font)
        Me.PictureBoxOptionsKeyInfo.Image = CType(resources.GetObject("PictureBoxOptionsKeyInfo.Image"), System.Drawing.Image)
        Me.PictureBoxOptionsKeyInfo.ImeMode = CType(resources.GetObject("PictureBoxOptionsKeyInfo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxOptionsKeyInfo.Location = CType(resources.GetObject("PictureBoxOptionsKeyInfo.Location"), System.Drawing.Point)
        Me.PictureBoxOptionsKeyInfo.Name = "PictureBoxOptionsKeyInfo"
        Me.PictureBoxOptionsKeyInfo.RightToLeft = CType(resources.GetObject("PictureBoxOptionsKeyInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxOptionsKeyInfo.Size = CType(resources.GetObject("PictureBoxOptionsKeyInfo.Size"), System.Drawing.Size)
        Me.PictureBoxOptionsKeyInfo.SizeMode = CType(resources.GetObject("PictureBoxOptionsKeyInfo.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxOptionsKeyInfo.TabIndex = CType(resources.GetObject("PictureBoxOptionsKeyInfo.TabIndex"), Integer)
        Me.PictureBoxOptionsKeyInfo.TabStop = False
        Me.PictureBoxOptionsKeyInfo.Text = resources.GetString("PictureBoxOptionsKeyInfo.Text")
        Me.PictureBoxOptionsKeyInfo.Visible = CType(resources.GetObject("PictureBoxOptionsKeyInfo.Visible"), Boolean)
        Me.PictureBoxOptionsBackground.AccessibleDescription = resources.GetString("PictureBoxOptionsBackground.AccessibleDescription")
        Me.PictureBoxOptionsBackground.AccessibleName = resources.GetString("PictureBoxOptionsBackground.AccessibleName")
        Me.PictureBoxOptionsBackground.Anchor = CType(resources.GetObject("PictureBoxOptionsBackground.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxOptionsBackground.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBoxOptionsBackground.BackgroundImage = CType(resources.GetObject("PictureBoxOptionsBackground.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxOptionsBackground.Dock = CType(resources.GetObject("PictureBoxOptionsBackground.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxOptionsBackground.Enabled = CType(resources.GetObject("PictureBoxOptionsBackground.Enabled"), Boolean)
        Me.PictureBoxOptionsBackground.Font = CType(resources.GetObject("PictureBoxOptionsBackground.Font"), System.Drawing.Font)
        Me.PictureBoxOptionsBackground.Image = CType(resources.GetObject("PictureBoxOptionsBackground.Image"), System.Drawing.Image)
        Me.PictureBoxOptionsBackground.ImeMode = CType(resources.GetObject("PictureBoxOptionsBackground.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxOptionsBackground.Location = CType(resources.GetObject("PictureBoxOptionsBackground.Location"), System.Drawing.Point)
        Me.PictureBoxOptionsBackground.Name = "PictureBoxOptionsBackground"
        Me.PictureBoxOptionsBackground.RightToLeft = CType(resources.GetObject("PictureBoxOptionsBackground.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxOptionsBackground.Size = CType(resources.GetObject("PictureBoxOptionsBackground.Size"), System.Drawing.Size)
        Me.PictureBoxOptionsBackground.SizeMode = CType(resources.GetObject("PictureBoxOptionsBackground.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxOptionsBackground.TabIndex = CType(resources.GetObject("PictureBoxOptionsBackground.TabIndex"), Integer)
        Me.PictureBoxOptionsBackground.TabStop = False
        Me.PictureBoxOptionsBackground.Text = resources.GetString("PictureBoxOptionsBackground.Text")
        Me.PictureBoxOptionsBackground.Visible = CType(resources.GetObject("PictureBoxOptionsBackground.Visible"), Boolean)
        Me.PanelBottom.AccessibleDescription = resources.GetString("PanelBottom.AccessibleDescription")
        Me.PanelBottom.AccessibleName = resources.GetString("PanelBottom.AccessibleName")
        Me.PanelBottom.Anchor = CType(resources.GetObject("PanelBottom.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelBottom.AutoScroll = CType(resources.GetObject("PanelBottom.AutoScroll"), Boolean)
        Me.PanelBottom.AutoScrollMargin = CType(resources.GetObject("PanelBottom.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelBottom.AutoScrollMinSize = CType(resources.GetObject("PanelBottom.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelBottom.BackgroundImage = CType(resources.GetObject("PanelBottom.BackgroundImage"), System.Drawing.Image)
        Me.PanelBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBottom.Controls.Add(Me.LabelOptionsSave)
        Me.PanelBottom.Dock = CType(resources.GetObject("PanelBottom.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelBottom.Enabled = CType(resources.GetObject("PanelBottom.Enabled"), Boolean)
        Me.PanelBottom.Font = CType(resources.GetObject("PanelBottom.Font"), System.Drawing.Font)
        Me.PanelBottom.ImeMode = CType(resources.GetObject("PanelBottom.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelBottom.Location = CType(resources.GetObject("PanelBottom.Location"), System.Drawing.Point)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.RightToLeft = CType(resources.GetObject("PanelBottom.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelBottom.Size = CType(resources.GetObject("PanelBottom.Size"), System.Drawing.Size)
        Me.PanelBottom.TabIndex = CType(resources.GetObject("PanelBottom.TabIndex"), Integer)
        Me.PanelBottom.Text = resources.GetString("PanelBottom.Text")
        Me.PanelBottom.Visible = CType(resources.GetObject("PanelBottom.Visible"), Boolean)
        Me.LabelOptionsSave.AccessibleDescription = resources.GetString("LabelOptionsSave.AccessibleDescription")
        Me.LabelOptionsSave.AccessibleName = resources.GetString("LabelOptionsSave.AccessibleName")
        Me.LabelOptionsSave.Anchor = CType(resources.GetObject("LabelOptionsSave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelOptionsSave.AutoScroll = CType(resources.GetObject("LabelOptionsSave.AutoScroll"), Boolean)
        Me.LabelOptionsSave.AutoScrollMargin = CType(resources.GetObject("LabelOptionsSave.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelOptionsSave.AutoScrollMinSize = CType(resources.GetObject("LabelOptionsSave.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelOptionsSave.BackColor = System.Drawing.SystemColors.Control
        Me.LabelOptionsSave.BackgroundImage = CType(resources.GetObject("LabelOptionsSave.BackgroundImage"), System.Drawing.Image)
        Me.LabelOptionsSave.Dock = CType(resources.GetObject("LabelOptionsSave.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelOptionsSave.Enabled = CType(resources.GetObject("LabelOptionsSave.Enabled"), Boolean)
        Me.LabelOptionsSave.Font = CType(resources.GetObject("LabelOptionsSave.Font"), System.Drawing.Font)
        Me.LabelOptionsSave.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.User
        Me.LabelOptionsSave.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelOptionsSave.ImageHover = Nothing
        Me.LabelOptionsSave.ImageNormal = Nothing
        Me.LabelOptionsSave.ImagePressed = Nothing
        Me.LabelOptionsSave.ImeMode = CType(resources.GetObject("LabelOptionsSave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelOptionsSave.Location = CType(resources.GetObject("LabelOptionsSave.Location"), System.Drawing.Point)
        Me.LabelOptionsSave.Name = "LabelOptionsSave"
        Me.LabelOptionsSave.RightToLeft = CType(resources.GetObject("LabelOptionsSave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelOptionsSave.Size = CType(resources.GetObject("LabelOptionsSave.Size"), System.Drawing.Size)
        Me.LabelOptionsSave.TabIndex = CType(resources.GetObject("LabelOptionsSave.TabIndex"), Integer)
        Me.LabelOptionsSave.Text = resources.GetString("LabelOptionsSave.Text")
        Me.LabelOptionsSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelOptionsSave.Visible = CType(resources.GetObject("LabelOptionsSave.Visible"), Boolean)
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.PanelOptionsMiddlePart)
        Me.Description = resources.GetString("$this.Description")
        Me.DisplayName = resources.GetString("$this.DisplayName")
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "UserControlClientOptions"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.PanelOptionsMiddlePart.ResumeLayout(False)
        Me.PanelBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
