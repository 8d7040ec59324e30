Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BlendPanelBg As VbPowerPack.BlendPanel
    Friend WithEvents PanelContainer As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxZaltadexLogo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxproductLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ImageButtonInfo As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents LabelControlName As System.Windows.Forms.Label

    'NOTE: Der folgende Prozeduraufruf ist für den Windows Form Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMain))
        Me.BlendPanelBg = New VbPowerPack.BlendPanel()
        Me.LabelControlName = New System.Windows.Forms.Label()
        Me.ImageButtonInfo = New gallelin.UserControlLibrary.ImageButton()
        Me.PictureBoxproductLogo = New System.Windows.Forms.PictureBox()
        Me.PictureBoxZaltadexLogo = New System.Windows.Forms.PictureBox()
        Me.PanelContainer = New System.Windows.Forms.Panel()
        Me.BlendPanelBg.SuspendLayout()
        Me.SuspendLayout()
        '
        'BlendPanelBg
        '
        Me.BlendPanelBg.AccessibleDescription = resources.GetString("BlendPanelBg.AccessibleDescription")
        Me.BlendPanelBg.AccessibleName = resources.GetString("BlendPanelBg.AccessibleName")
        Me.BlendPanelBg.Anchor = CType(resources.GetObject("BlendPanelBg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BlendPanelBg.AutoScroll = CType(resources.GetObject("BlendPanelBg.AutoScroll"), Boolean)
        Me.BlendPanelBg.AutoScrollMargin = CType(resources.GetObject("BlendPanelBg.AutoScrollMargin"), System.Drawing.Size)
        Me.BlendPanelBg.AutoScrollMinSize = CType(resources.GetObject("BlendPanelBg.AutoScrollMinSize"), System.Drawing.Size)
        Me.BlendPanelBg.BackgroundImage = CType(resources.GetObject("BlendPanelBg.BackgroundImage"), System.Drawing.Image)
        Me.BlendPanelBg.Blend = CType(resources.GetObject("BlendPanelBg.Blend"), VbPowerPack.BlendFill)
        Me.BlendPanelBg.Controls.Add(Me.LabelControlName)
        Me.BlendPanelBg.Controls.Add(Me.ImageButtonInfo)
        Me.BlendPanelBg.Controls.Add(Me.PictureBoxproductLogo)
        Me.BlendPanelBg.Controls.Add(Me.PictureBoxZaltadexLogo)
        Me.BlendPanelBg.Controls.Add(Me.PanelContainer)
        Me.BlendPanelBg.Dock = CType(resources.GetObject("BlendPanelBg.Dock"), System.Windows.Forms.DockStyle)
        Me.BlendPanelBg.Enabled = CType(resources.GetObject("BlendPanelBg.Enabled"), Boolean)
        Me.BlendPanelBg.Font = CType(resources.GetObject("BlendPanelBg.Font"), System.Drawing.Font)
        Me.BlendPanelBg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BlendPanelBg.ImeMode = CType(resources.GetObject("BlendPanelBg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BlendPanelBg.Location = CType(resources.GetObject("BlendPanelBg.Location"), System.Drawing.Point)
        Me.BlendPanelBg.Name = "BlendPanelBg"
        Me.BlendPanelBg.RightToLeft = CType(resources.GetObject("BlendPanelBg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BlendPanelBg.Size = CType(resources.GetObject("BlendPanelBg.Size"), System.Drawing.Size)
        Me.BlendPanelBg.TabIndex = CType(resources.GetObject("BlendPanelBg.TabIndex"), Integer)
        Me.BlendPanelBg.Text = resources.GetString("BlendPanelBg.Text")
        Me.BlendPanelBg.Visible = CType(resources.GetObject("BlendPanelBg.Visible"), Boolean)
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
        'ImageButtonInfo
        '
        Me.ImageButtonInfo.AccessibleDescription = resources.GetString("ImageButtonInfo.AccessibleDescription")
        Me.ImageButtonInfo.AccessibleName = resources.GetString("ImageButtonInfo.AccessibleName")
        Me.ImageButtonInfo.Anchor = CType(resources.GetObject("ImageButtonInfo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ImageButtonInfo.AutoScroll = CType(resources.GetObject("ImageButtonInfo.AutoScroll"), Boolean)
        Me.ImageButtonInfo.AutoScrollMargin = CType(resources.GetObject("ImageButtonInfo.AutoScrollMargin"), System.Drawing.Size)
        Me.ImageButtonInfo.AutoScrollMinSize = CType(resources.GetObject("ImageButtonInfo.AutoScrollMinSize"), System.Drawing.Size)
        Me.ImageButtonInfo.BackColor = System.Drawing.Color.Transparent
        Me.ImageButtonInfo.BackgroundImage = CType(resources.GetObject("ImageButtonInfo.BackgroundImage"), System.Drawing.Image)
        Me.ImageButtonInfo.Dock = CType(resources.GetObject("ImageButtonInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.ImageButtonInfo.Enabled = CType(resources.GetObject("ImageButtonInfo.Enabled"), Boolean)
        Me.ImageButtonInfo.Font = CType(resources.GetObject("ImageButtonInfo.Font"), System.Drawing.Font)
        Me.ImageButtonInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImageButtonInfo.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.user
        Me.ImageButtonInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ImageButtonInfo.ImageHover = Nothing
        Me.ImageButtonInfo.ImageNormal = Nothing
        Me.ImageButtonInfo.ImagePressed = Nothing
        Me.ImageButtonInfo.ImeMode = CType(resources.GetObject("ImageButtonInfo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ImageButtonInfo.Location = CType(resources.GetObject("ImageButtonInfo.Location"), System.Drawing.Point)
        Me.ImageButtonInfo.Name = "ImageButtonInfo"
        Me.ImageButtonInfo.RightToLeft = CType(resources.GetObject("ImageButtonInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ImageButtonInfo.Size = CType(resources.GetObject("ImageButtonInfo.Size"), System.Drawing.Size)
        Me.ImageButtonInfo.TabIndex = CType(resources.GetObject("ImageButtonInfo.TabIndex"), Integer)
        Me.ImageButtonInfo.Text = resources.GetString("ImageButtonInfo.Text")
        Me.ImageButtonInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ImageButtonInfo.Visible = CType(resources.GetObject("ImageButtonInfo.Visible"), Boolean)
        '
        'PictureBoxproductLogo
        '
        Me.PictureBoxproductLogo.AccessibleDescription = resources.GetString("PictureBoxproductLogo.AccessibleDescription")
        Me.PictureBoxproductLogo.AccessibleName = resources.GetString("PictureBoxproductLogo.AccessibleName")
        Me.PictureBoxproductLogo.Anchor = CType(resources.GetObject("PictureBoxproductLogo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxproductLogo.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxproductLogo.BackgroundImage = CType(resources.GetObject("PictureBoxproductLogo.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxproductLogo.Dock = CType(resources.GetObject("PictureBoxproductLogo.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxproductLogo.Enabled = CType(resources.GetObject("PictureBoxproductLogo.Enabled"), Boolean)
        Me.PictureBoxproductLogo.Font = CType(resources.GetObject("PictureBoxproductLogo.Font"), System.Drawing.Font)
        Me.PictureBoxproductLogo.Image = CType(resources.GetObject("PictureBoxproductLogo.Image"), System.Drawing.Image)
        Me.PictureBoxproductLogo.ImeMode = CType(resources.GetObject("PictureBoxproductLogo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxproductLogo.Location = CType(resources.GetObject("PictureBoxproductLogo.Location"), System.Drawing.Point)
        Me.PictureBoxproductLogo.Name = "PictureBoxproductLogo"
        Me.PictureBoxproductLogo.RightToLeft = CType(resources.GetObject("PictureBoxproductLogo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxproductLogo.Size = CType(resources.GetObject("PictureBoxproductLogo.Size"), System.Drawing.Size)
        Me.PictureBoxproductLogo.SizeMode = CType(resources.GetObject("PictureBoxproductLogo.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxproductLogo.TabIndex = CType(resources.GetObject("PictureBoxproductLogo.TabIndex"), Integer)
        Me.PictureBoxproductLogo.TabStop = False
        Me.PictureBoxproductLogo.Text = resources.GetString("PictureBoxproductLogo.Text")
        Me.PictureBoxproductLogo.Visible = CType(resources.GetObject("PictureBoxproductLogo.Visible"), Boolean)
        '
        'PictureBoxZaltadexLogo
        '
        Me.PictureBoxZaltadexLogo.AccessibleDescription = resources.GetString("PictureBoxZaltadexLogo.AccessibleDescription")
        Me.PictureBoxZaltadexLogo.AccessibleName = resources.GetString("PictureBoxZaltadexLogo.AccessibleName")
        Me.PictureBoxZaltadexLogo.Anchor = CType(resources.GetObject("PictureBoxZaltadexLogo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxZaltadexLogo.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxZaltadexLogo.BackgroundImage = CType(resources.GetObject("PictureBoxZaltadexLogo.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxZaltadexLogo.Dock = CType(resources.GetObject("PictureBoxZaltadexLogo.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxZaltadexLogo.Enabled = CType(resources.GetObject("PictureBoxZaltadexLogo.Enabled"), Boolean)
        Me.PictureBoxZaltadexLogo.Font = CType(resources.GetObject("PictureBoxZaltadexLogo.Font"), System.Drawing.Font)
        Me.PictureBoxZaltadexLogo.Image = CType(resources.GetObject("PictureBoxZaltadexLogo.Image"), System.Drawing.Image)
        Me.PictureBoxZaltadexLogo.ImeMode = CType(resources.GetObject("PictureBoxZaltadexLogo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxZaltadexLogo.Location = CType(resources.GetObject("PictureBoxZaltadexLogo.Location"), System.Drawing.Point)
        Me.PictureBoxZaltadexLogo.Name = "PictureBoxZaltadexLogo"
        Me.PictureBoxZaltadexLogo.RightToLeft = CType(resources.GetObject("PictureBoxZaltadexLogo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxZaltadexLogo.Size = CType(resources.GetObject("PictureBoxZaltadexLogo.Size"), System.Drawing.Size)
        Me.PictureBoxZaltadexLogo.SizeMode = CType(resources.GetObject("PictureBoxZaltadexLogo.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxZaltadexLogo.TabIndex = CType(resources.GetObject("PictureBoxZaltadexLogo.TabIndex"), Integer)
        Me.PictureBoxZaltadexLogo.TabStop = False
        Me.PictureBoxZaltadexLogo.Text = resources.GetString("PictureBoxZaltadexLogo.Text")
        Me.PictureBoxZaltadexLogo.Visible = CType(resources.GetObject("PictureBoxZaltadexLogo.Visible"), Boolean)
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
        'FormMain
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.BlendPanelBg)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormMain"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.BlendPanelBg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
