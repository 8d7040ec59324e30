<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBoxSplashScreen As System.Windows.Forms.PictureBox
    Friend WithEvents LabelStatus As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormSplash))
        Me.PictureBoxSplashScreen = New System.Windows.Forms.PictureBox()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PictureBoxSplashScreen
        '
        Me.PictureBoxSplashScreen.AccessibleDescription = resources.GetString("PictureBoxSplashScreen.AccessibleDescription")
        Me.PictureBoxSplashScreen.AccessibleName = resources.GetString("PictureBoxSplashScreen.AccessibleName")
        Me.PictureBoxSplashScreen.Anchor = CType(resources.GetObject("PictureBoxSplashScreen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxSplashScreen.BackgroundImage = CType(resources.GetObject("PictureBoxSplashScreen.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxSplashScreen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxSplashScreen.Dock = CType(resources.GetObject("PictureBoxSplashScreen.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxSplashScreen.Enabled = CType(resources.GetObject("PictureBoxSplashScreen.Enabled"), Boolean)
        Me.PictureBoxSplashScreen.Font = CType(resources.GetObject("PictureBoxSplashScreen.Font"), System.Drawing.Font)
        Me.PictureBoxSplashScreen.Image = CType(resources.GetObject("PictureBoxSplashScreen.Image"), System.Drawing.Image)
        Me.PictureBoxSplashScreen.ImeMode = CType(resources.GetObject("PictureBoxSplashScreen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxSplashScreen.Location = CType(resources.GetObject("PictureBoxSplashScreen.Location"), System.Drawing.Point)
        Me.PictureBoxSplashScreen.Name = "PictureBoxSplashScreen"
        Me.PictureBoxSplashScreen.RightToLeft = CType(resources.GetObject("PictureBoxSplashScreen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxSplashScreen.Size = CType(resources.GetObject("PictureBoxSplashScreen.Size"), System.Drawing.Size)
        Me.PictureBoxSplashScreen.SizeMode = CType(resources.GetObject("PictureBoxSplashScreen.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxSplashScreen.TabIndex = CType(resources.GetObject("PictureBoxSplashScreen.TabIndex"), Integer)
        Me.PictureBoxSplashScreen.TabStop = False
        Me.PictureBoxSplashScreen.Text = resources.GetString("PictureBoxSplashScreen.Text")
        Me.PictureBoxSplashScreen.Visible = CType(resources.GetObject("PictureBoxSplashScreen.Visible"), Boolean)
        '
        'LabelStatus
        '
        Me.LabelStatus.AccessibleDescription = resources.GetString("LabelStatus.AccessibleDescription")
        Me.LabelStatus.AccessibleName = resources.GetString("LabelStatus.AccessibleName")
        Me.LabelStatus.Anchor = CType(resources.GetObject("LabelStatus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelStatus.AutoSize = CType(resources.GetObject("LabelStatus.AutoSize"), Boolean)
        Me.LabelStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.LabelStatus.Dock = CType(resources.GetObject("LabelStatus.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelStatus.Enabled = CType(resources.GetObject("LabelStatus.Enabled"), Boolean)
        Me.LabelStatus.Font = CType(resources.GetObject("LabelStatus.Font"), System.Drawing.Font)
        Me.LabelStatus.ForeColor = System.Drawing.Color.White
        Me.LabelStatus.Image = CType(resources.GetObject("LabelStatus.Image"), System.Drawing.Image)
        Me.LabelStatus.ImageAlign = CType(resources.GetObject("LabelStatus.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelStatus.ImageIndex = CType(resources.GetObject("LabelStatus.ImageIndex"), Integer)
        Me.LabelStatus.ImeMode = CType(resources.GetObject("LabelStatus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelStatus.Location = CType(resources.GetObject("LabelStatus.Location"), System.Drawing.Point)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.RightToLeft = CType(resources.GetObject("LabelStatus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelStatus.Size = CType(resources.GetObject("LabelStatus.Size"), System.Drawing.Size)
        Me.LabelStatus.TabIndex = CType(resources.GetObject("LabelStatus.TabIndex"), Integer)
        Me.LabelStatus.Text = resources.GetString("LabelStatus.Text")
        Me.LabelStatus.TextAlign = CType(resources.GetObject("LabelStatus.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelStatus.Visible = CType(resources.GetObject("LabelStatus.Visible"), Boolean)
        '
        'FormSplash
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.PictureBoxSplashScreen)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormSplash"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
