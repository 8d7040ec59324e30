Partial Class FormProgressBar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBoxBackground As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBarSmall As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelProgressStatus As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormProgressBar))
        Me.PictureBoxBackground = New System.Windows.Forms.PictureBox
        Me.ProgressBarSmall = New System.Windows.Forms.ProgressBar
        Me.LabelProgressStatus = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'PictureBoxBackground
        '
        Me.PictureBoxBackground.AccessibleDescription = resources.GetString("PictureBoxBackground.AccessibleDescription")
        Me.PictureBoxBackground.AccessibleName = resources.GetString("PictureBoxBackground.AccessibleName")
        Me.PictureBoxBackground.Anchor = CType(resources.GetObject("PictureBoxBackground.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxBackground.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxBackground.BackgroundImage = CType(resources.GetObject("PictureBoxBackground.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxBackground.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxBackground.Dock = CType(resources.GetObject("PictureBoxBackground.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxBackground.Enabled = CType(resources.GetObject("PictureBoxBackground.Enabled"), Boolean)
        Me.PictureBoxBackground.Font = CType(resources.GetObject("PictureBoxBackground.Font"), System.Drawing.Font)
        Me.PictureBoxBackground.Image = CType(resources.GetObject("PictureBoxBackground.Image"), System.Drawing.Image)
        Me.PictureBoxBackground.ImeMode = CType(resources.GetObject("PictureBoxBackground.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxBackground.Location = CType(resources.GetObject("PictureBoxBackground.Location"), System.Drawing.Point)
        Me.PictureBoxBackground.Name = "PictureBoxBackground"
        Me.PictureBoxBackground.RightToLeft = CType(resources.GetObject("PictureBoxBackground.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxBackground.Size = CType(resources.GetObject("PictureBoxBackground.Size"), System.Drawing.Size)
        Me.PictureBoxBackground.SizeMode = CType(resources.GetObject("PictureBoxBackground.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxBackground.TabIndex = CType(resources.GetObject("PictureBoxBackground.TabIndex"), Integer)
        Me.PictureBoxBackground.TabStop = False
        Me.PictureBoxBackground.Text = resources.GetString("PictureBoxBackground.Text")
        Me.PictureBoxBackground.Visible = CType(resources.GetObject("PictureBoxBackground.Visible"), Boolean)
        '
        'ProgressBarSmall
        '
        Me.ProgressBarSmall.AccessibleDescription = resources.GetString("ProgressBarSmall.AccessibleDescription")
        Me.ProgressBarSmall.AccessibleName = resources.GetString("ProgressBarSmall.AccessibleName")
        Me.ProgressBarSmall.Anchor = CType(resources.GetObject("ProgressBarSmall.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarSmall.BackgroundImage = CType(resources.GetObject("ProgressBarSmall.BackgroundImage"), System.Drawing.Image)
        Me.ProgressBarSmall.Dock = CType(resources.GetObject("ProgressBarSmall.Dock"), System.Windows.Forms.DockStyle)
        Me.ProgressBarSmall.Enabled = CType(resources.GetObject("ProgressBarSmall.Enabled"), Boolean)
        Me.ProgressBarSmall.Font = CType(resources.GetObject("ProgressBarSmall.Font"), System.Drawing.Font)
        Me.ProgressBarSmall.ImeMode = CType(resources.GetObject("ProgressBarSmall.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ProgressBarSmall.Location = CType(resources.GetObject("ProgressBarSmall.Location"), System.Drawing.Point)
        Me.ProgressBarSmall.Name = "ProgressBarSmall"
        Me.ProgressBarSmall.RightToLeft = CType(resources.GetObject("ProgressBarSmall.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ProgressBarSmall.Size = CType(resources.GetObject("ProgressBarSmall.Size"), System.Drawing.Size)
        Me.ProgressBarSmall.TabIndex = CType(resources.GetObject("ProgressBarSmall.TabIndex"), Integer)
        Me.ProgressBarSmall.Text = resources.GetString("ProgressBarSmall.Text")
        Me.ProgressBarSmall.Visible = CType(resources.GetObject("ProgressBarSmall.Visible"), Boolean)
        '
        'LabelProgressStatus
        '
        Me.LabelProgressStatus.AccessibleDescription = resources.GetString("LabelProgressStatus.AccessibleDescription")
        Me.LabelProgressStatus.AccessibleName = resources.GetString("LabelProgressStatus.AccessibleName")
        Me.LabelProgressStatus.Anchor = CType(resources.GetObject("LabelProgressStatus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelProgressStatus.AutoSize = CType(resources.GetObject("LabelProgressStatus.AutoSize"), Boolean)
        Me.LabelProgressStatus.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LabelProgressStatus.Dock = CType(resources.GetObject("LabelProgressStatus.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelProgressStatus.Enabled = CType(resources.GetObject("LabelProgressStatus.Enabled"), Boolean)
        Me.LabelProgressStatus.Font = CType(resources.GetObject("LabelProgressStatus.Font"), System.Drawing.Font)
        Me.LabelProgressStatus.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelProgressStatus.Image = CType(resources.GetObject("LabelProgressStatus.Image"), System.Drawing.Image)
        Me.LabelProgressStatus.ImageAlign = CType(resources.GetObject("LabelProgressStatus.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelProgressStatus.ImageIndex = CType(resources.GetObject("LabelProgressStatus.ImageIndex"), Integer)
        Me.LabelProgressStatus.ImeMode = CType(resources.GetObject("LabelProgressStatus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelProgressStatus.Location = CType(resources.GetObject("LabelProgressStatus.Location"), System.Drawing.Point)
        Me.LabelProgressStatus.Name = "LabelProgressStatus"
        Me.LabelProgressStatus.RightToLeft = CType(resources.GetObject("LabelProgressStatus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelProgressStatus.Size = CType(resources.GetObject("LabelProgressStatus.Size"), System.Drawing.Size)
        Me.LabelProgressStatus.TabIndex = CType(resources.GetObject("LabelProgressStatus.TabIndex"), Integer)
        Me.LabelProgressStatus.Text = resources.GetString("LabelProgressStatus.Text")
        Me.LabelProgressStatus.TextAlign = CType(resources.GetObject("LabelProgressStatus.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelProgressStatus.Visible = CType(resources.GetObject("LabelProgressStatus.Visible"), Boolean)
        '
        'FormProgressBar
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(183, Byte), CType(221, Byte), CType(255, Byte))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.LabelProgressStatus)
        Me.Controls.Add(Me.ProgressBarSmall)
        Me.Controls.Add(Me.PictureBoxBackground)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormProgressBar"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
