Imports GlacialComponents.Controls

Partial Class UserControlContainerInfo
    Inherits gallelin.UserControlLibrary.UserControlTemplate

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel

    Friend WithEvents LabelGlacialThnx As System.Windows.Forms.Label
    Friend WithEvents LabelThnx As System.Windows.Forms.Label
    Friend WithEvents LabelTrademarks As System.Windows.Forms.Label
    Friend WithEvents GlacialListControlInfo As GlacialComponents.Controls.GlacialList
    Friend WithEvents LabelRefreshLicense As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents PictureBoxOptionsBackground As System.Windows.Forms.PictureBox
    Friend WithEvents LabelThnxIntro As System.Windows.Forms.Label
    Friend WithEvents PictureBoxTitelBg As System.Windows.Forms.PictureBox
    Friend WithEvents ImageListIcons As System.Windows.Forms.ImageList

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlContainerInfo))
        Dim GLColumn1 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GLColumn2 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GLColumn3 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GLColumn4 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlacialColumn1 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlacialColumn2 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlacialColumn3 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Me.PanelBottom = New System.Windows.Forms.Panel
        Me.LabelRefreshLicense = New gallelin.UserControlLibrary.ImageButton
        Me.GlacialListControlInfo = New GlacialComponents.Controls.GlacialList
        Me.ImageListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelGlacialThnx = New System.Windows.Forms.Label
        Me.LabelThnx = New System.Windows.Forms.Label
        Me.LabelThnxIntro = New System.Windows.Forms.Label
        Me.LabelTrademarks = New System.Windows.Forms.Label
        Me.PictureBoxOptionsBackground = New System.Windows.Forms.PictureBox
        Me.PictureBoxTitelBg = New System.Windows.Forms.PictureBox
        Me.PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBottom
        '
        Me.PanelBottom.AccessibleDescription = resources.GetString("PanelBottom.AccessibleDescription")
        Me.PanelBottom.AccessibleName = resources.GetString("PanelBottom.AccessibleName")
        Me.PanelBottom.Anchor = CType(resources.GetObject("PanelBottom.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelBottom.AutoScroll = CType(resources.GetObject("PanelBottom.AutoScroll"), Boolean)
        Me.PanelBottom.AutoScrollMargin = CType(resources.GetObject("PanelBottom.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelBottom.AutoScrollMinSize = CType(resources.GetObject("PanelBottom.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelBottom.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBottom.BackgroundImage = CType(resources.GetObject("PanelBottom.BackgroundImage"), System.Drawing.Image)
        Me.PanelBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBottom.Controls.Add(Me.LabelRefreshLicense)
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
        '
        'LabelRefreshLicense
        '
        Me.LabelRefreshLicense.AccessibleDescription = resources.GetString("LabelRefreshLicense.AccessibleDescription")
        Me.LabelRefreshLicense.AccessibleName = resources.GetString("LabelRefreshLicense.AccessibleName")
        Me.LabelRefreshLicense.Anchor = CType(resources.GetObject("LabelRefreshLicense.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelRefreshLicense.AutoScroll = CType(resources.GetObject("LabelRefreshLicense.AutoScroll"), Boolean)
        Me.LabelRefreshLicense.AutoScrollMargin = CType(resources.GetObject("LabelRefreshLicense.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelRefreshLicense.AutoScrollMinSize = CType(resources.GetObject("LabelRefreshLicense.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelRefreshLicense.BackColor = System.Drawing.SystemColors.Control
        Me.LabelRefreshLicense.BackgroundImage = CType(resources.GetObject("LabelRefreshLicense.BackgroundImage"), System.Drawing.Image)
        Me.LabelRefreshLicense.Dock = CType(resources.GetObject("LabelRefreshLicense.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelRefreshLicense.Enabled = CType(resources.GetObject("LabelRefreshLicense.Enabled"), Boolean)
        Me.LabelRefreshLicense.Font = CType(resources.GetObject("LabelRefreshLicense.Font"), System.Drawing.Font)
        Me.LabelRefreshLicense.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.System
        Me.LabelRefreshLicense.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelRefreshLicense.ImageHover = Nothing
        Me.LabelRefreshLicense.ImageNormal = Nothing
        Me.LabelRefreshLicense.ImagePressed = Nothing
        Me.LabelRefreshLicense.ImeMode = CType(resources.GetObject("LabelRefreshLicense.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelRefreshLicense.Location = CType(resources.GetObject("LabelRefreshLicense.Location"), System.Drawing.Point)
        Me.LabelRefreshLicense.Name = "LabelRefreshLicense"
        Me.LabelRefreshLicense.RightToLeft = CType(resources.GetObject("LabelRefreshLicense.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelRefreshLicense.Size = CType(resources.GetObject("LabelRefreshLicense.Size"), System.Drawing.Size)
        Me.LabelRefreshLicense.TabIndex = CType(resources.GetObject("LabelRefreshLicense.TabIndex"), Integer)
        Me.LabelRefreshLicense.Text = resources.GetString("LabelRefreshLicense.Text")
        Me.LabelRefreshLicense.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelRefreshLicense.Visible = CType(resources.GetObject("LabelRefreshLicense.Visible"), Boolean)
        '
        'GlacialListControlInfo
        '
        Me.GlacialListControlInfo.AccessibleDescription = resources.GetString("GlacialListControlInfo.AccessibleDescription")
        Me.GlacialListControlInfo.AccessibleName = resources.GetString("GlacialListControlInfo.AccessibleName")
        Me.GlacialListControlInfo.AlternateBackground = System.Drawing.SystemColors.Control
        Me.GlacialListControlInfo.Anchor = CType(resources.GetObject("GlacialListControlInfo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GlacialListControlInfo.AutoHeight = False
        Me.GlacialListControlInfo.BackColor = System.Drawing.Color.White
        Me.GlacialListControlInfo.BackgroundImage = CType(resources.GetObject("GlacialListControlInfo.BackgroundImage"), System.Drawing.Image)
        GLColumn1.Name = "ColModuleID"
        GLColumn1.Text = "Column"
        GLColumn1.Visible = False
        GLColumn1.Width = 0
        GLColumn2.Name = "ColComponent"
        GLColumn2.Text = "Component"
        GLColumn2.Width = 120
        GLColumn3.Name = "ColDescription"
        GLColumn3.Text = "Description"
        GLColumn3.Width = 265
        GLColumn4.Name = "ColVersion"
        GLColumn4.Text = "Version"
        GLColumn4.Width = 90
        GlacialColumn1.Name = "ColLicense"
        GlacialColumn1.Text = "Valid License"
        GlacialColumn1.Width = 80
        GlacialColumn2.Name = "ColLicType"
        GlacialColumn2.Text = "Needs License"
        GlacialColumn2.Width = 83
        GlacialColumn3.Name = "ColNumOfLic"
        GlacialColumn3.Text = "Number of Licenses"
        GlacialColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GlacialColumn3.Width = 110
        Me.GlacialListControlInfo.Columns.AddRange(New GlacialComponents.Controls.GLColumn() {GLColumn1, GLColumn2, GLColumn3, GLColumn4, GlacialColumn1, GlacialColumn2, GlacialColumn3})
        Me.GlacialListControlInfo.ControlStyle = GlacialComponents.Controls.GLControlStyles.XP
        Me.GlacialListControlInfo.Dock = CType(resources.GetObject("GlacialListControlInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.GlacialListControlInfo.Enabled = CType(resources.GetObject("GlacialListControlInfo.Enabled"), Boolean)
        Me.GlacialListControlInfo.Font = CType(resources.GetObject("GlacialListControlInfo.Font"), System.Drawing.Font)
        Me.GlacialListControlInfo.GridColor = System.Drawing.SystemColors.Control
        Me.GlacialListControlInfo.GridTypes = GlacialComponents.Controls.GLGridTypes.gridNone
        Me.GlacialListControlInfo.HideSelection = True
        Me.GlacialListControlInfo.HotColumnTracking = True
        Me.GlacialListControlInfo.HotItemTracking = True
        Me.GlacialListControlInfo.HotTrackingColor = System.Drawing.SystemColors.Control
        Me.GlacialListControlInfo.ImageList = Me.ImageListIcons
        Me.GlacialListControlInfo.ImeMode = CType(resources.GetObject("GlacialListControlInfo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GlacialListControlInfo.ItemHeight = 20
        Me.GlacialListControlInfo.Location = CType(resources.GetObject("GlacialListControlInfo.Location"), System.Drawing.Point)
        Me.GlacialListControlInfo.Name = "GlacialListControlInfo"
        Me.GlacialListControlInfo.RightToLeft = CType(resources.GetObject("GlacialListControlInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GlacialListControlInfo.SelectedTextColor = System.Drawing.Color.White
        Me.GlacialListControlInfo.SelectionColor = System.Drawing.SystemColors.Control
        Me.GlacialListControlInfo.Size = CType(resources.GetObject("GlacialListControlInfo.Size"), System.Drawing.Size)
        Me.GlacialListControlInfo.TabIndex = CType(resources.GetObject("GlacialListControlInfo.TabIndex"), Integer)
        Me.GlacialListControlInfo.TabStop = False
        Me.GlacialListControlInfo.Text = resources.GetString("GlacialListControlInfo.Text")
        Me.GlacialListControlInfo.UnfocusedSelectionColor = System.Drawing.Color.Empty
        Me.GlacialListControlInfo.Visible = CType(resources.GetObject("GlacialListControlInfo.Visible"), Boolean)
        '
        'ImageListIcons
        '
        Me.ImageListIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListIcons.ImageSize = CType(resources.GetObject("ImageListIcons.ImageSize"), System.Drawing.Size)
        Me.ImageListIcons.ImageStream = CType(resources.GetObject("ImageListIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'LabelGlacialThnx
        '
        Me.LabelGlacialThnx.AccessibleDescription = resources.GetString("LabelGlacialThnx.AccessibleDescription")
        Me.LabelGlacialThnx.AccessibleName = resources.GetString("LabelGlacialThnx.AccessibleName")
        Me.LabelGlacialThnx.Anchor = CType(resources.GetObject("LabelGlacialThnx.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelGlacialThnx.AutoSize = CType(resources.GetObject("LabelGlacialThnx.AutoSize"), Boolean)
        Me.LabelGlacialThnx.BackColor = System.Drawing.SystemColors.Control
        Me.LabelGlacialThnx.Dock = CType(resources.GetObject("LabelGlacialThnx.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelGlacialThnx.Enabled = CType(resources.GetObject("LabelGlacialThnx.Enabled"), Boolean)
        Me.LabelGlacialThnx.Font = CType(resources.GetObject("LabelGlacialThnx.Font"), System.Drawing.Font)
        Me.LabelGlacialThnx.Image = CType(resources.GetObject("LabelGlacialThnx.Image"), System.Drawing.Image)
        Me.LabelGlacialThnx.ImageAlign = CType(resources.GetObject("LabelGlacialThnx.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelGlacialThnx.ImageIndex = CType(resources.GetObject("LabelGlacialThnx.ImageIndex"), Integer)
        Me.LabelGlacialThnx.ImeMode = CType(resources.GetObject("LabelGlacialThnx.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelGlacialThnx.Location = CType(resources.GetObject("LabelGlacialThnx.Location"), System.Drawing.Point)
        Me.LabelGlacialThnx.Name = "LabelGlacialThnx"
        Me.LabelGlacialThnx.RightToLeft = CType(resources.GetObject("LabelGlacialThnx.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelGlacialThnx.Size = CType(resources.GetObject("LabelGlacialThnx.Size"), System.Drawing.Size)
        Me.LabelGlacialThnx.TabIndex = CType(resources.GetObject("LabelGlacialThnx.TabIndex"), Integer)
        Me.LabelGlacialThnx.Text = resources.GetString("LabelGlacialThnx.Text")
        Me.LabelGlacialThnx.TextAlign = CType(resources.GetObject("LabelGlacialThnx.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelGlacialThnx.Visible = CType(resources.GetObject("LabelGlacialThnx.Visible"), Boolean)
        '
        'LabelThnx
        '
        Me.LabelThnx.AccessibleDescription = resources.GetString("LabelThnx.AccessibleDescription")
        Me.LabelThnx.AccessibleName = resources.GetString("LabelThnx.AccessibleName")
        Me.LabelThnx.Anchor = CType(resources.GetObject("LabelThnx.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelThnx.AutoSize = CType(resources.GetObject("LabelThnx.AutoSize"), Boolean)
        Me.LabelThnx.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelThnx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelThnx.Dock = CType(resources.GetObject("LabelThnx.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelThnx.Enabled = CType(resources.GetObject("LabelThnx.Enabled"), Boolean)
        Me.LabelThnx.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelThnx.Font = CType(resources.GetObject("LabelThnx.Font"), System.Drawing.Font)
        Me.LabelThnx.Image = CType(resources.GetObject("LabelThnx.Image"), System.Drawing.Image)
        Me.LabelThnx.ImageAlign = CType(resources.GetObject("LabelThnx.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelThnx.ImageIndex = CType(resources.GetObject("LabelThnx.ImageIndex"), Integer)
        Me.LabelThnx.ImeMode = CType(resources.GetObject("LabelThnx.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelThnx.Location = CType(resources.GetObject("LabelThnx.Location"), System.Drawing.Point)
        Me.LabelThnx.Name = "LabelThnx"
        Me.LabelThnx.RightToLeft = CType(resources.GetObject("LabelThnx.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelThnx.Size = CType(resources.GetObject("LabelThnx.Size"), System.Drawing.Size)
        Me.LabelThnx.TabIndex = CType(resources.GetObject("LabelThnx.TabIndex"), Integer)
        Me.LabelThnx.Text = resources.GetString("LabelThnx.Text")
        Me.LabelThnx.TextAlign = CType(resources.GetObject("LabelThnx.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelThnx.Visible = CType(resources.GetObject("LabelThnx.Visible"), Boolean)
        '
        'LabelThnxIntro
        '
        Me.LabelThnxIntro.AccessibleDescription = resources.GetString("LabelThnxIntro.AccessibleDescription")
        Me.LabelThnxIntro.AccessibleName = resources.GetString("LabelThnxIntro.AccessibleName")
        Me.LabelThnxIntro.Anchor = CType(resources.GetObject("LabelThnxIntro.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelThnxIntro.AutoSize = CType(resources.GetObject("LabelThnxIntro.AutoSize"), Boolean)
        Me.LabelThnxIntro.BackColor = System.Drawing.SystemColors.Control
        Me.LabelThnxIntro.Dock = CType(resources.GetObject("LabelThnxIntro.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelThnxIntro.Enabled = CType(resources.GetObject("LabelThnxIntro.Enabled"), Boolean)
        Me.LabelThnxIntro.Font = CType(resources.GetObject("LabelThnxIntro.Font"), System.Drawing.Font)
        Me.LabelThnxIntro.Image = CType(resources.GetObject("LabelThnxIntro.Image"), System.Drawing.Image)
        Me.LabelThnxIntro.ImageAlign = CType(resources.GetObject("LabelThnxIntro.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelThnxIntro.ImageIndex = CType(resources.GetObject("LabelThnxIntro.ImageIndex"), Integer)
        Me.LabelThnxIntro.ImeMode = CType(resources.GetObject("LabelThnxIntro.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelThnxIntro.Location = CType(resources.GetObject("LabelThnxIntro.Location"), System.Drawing.Point)
        Me.LabelThnxIntro.Name = "LabelThnxIntro"
        Me.LabelThnxIntro.RightToLeft = CType(resources.GetObject("LabelThnxIntro.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelThnxIntro.Size = CType(resources.GetObject("LabelThnxIntro.Size"), System.Drawing.Size)
        Me.LabelThnxIntro.TabIndex = CType(resources.GetObject("LabelThnxIntro.TabIndex"), Integer)
        Me.LabelThnxIntro.Text = resources.GetString("LabelThnxIntro.Text")
        Me.LabelThnxIntro.TextAlign = CType(resources.GetObject("LabelThnxIntro.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelThnxIntro.Visible = CType(resources.GetObject("LabelThnxIntro.Visible"), Boolean)
        '
        'LabelTrademarks
        '
        Me.LabelTrademarks.AccessibleDescription = resources.GetString("LabelTrademarks.AccessibleDescription")
        Me.LabelTrademarks.AccessibleName = resources.GetString("LabelTrademarks.AccessibleName")
        Me.LabelTrademarks.Anchor = CType(resources.GetObject("LabelTrademarks.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelTrademarks.AutoSize = CType(resources.GetObject("LabelTrademarks.AutoSize"), Boolean)
        Me.LabelTrademarks.BackColor = System.Drawing.SystemColors.Control
        Me.LabelTrademarks.Dock = CType(resources.GetObject("LabelTrademarks.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelTrademarks.Enabled = CType(resources.GetObject("LabelTrademarks.Enabled"), Boolean)
        Me.LabelTrademarks.Font = CType(resources.GetObject("LabelTrademarks.Font"), System.Drawing.Font)
        Me.LabelTrademarks.Image = CType(resources.GetObject("LabelTrademarks.Image"), System.Drawing.Image)
        Me.LabelTrademarks.ImageAlign = CType(resources.GetObject("LabelTrademarks.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelTrademarks.ImageIndex = CType(resources.GetObject("LabelTrademarks.ImageIndex"), Integer)
        Me.LabelTrademarks.ImeMode = CType(resources.GetObject("LabelTrademarks.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelTrademarks.Location = CType(resources.GetObject("LabelTrademarks.Location"), System.Drawing.Point)
        Me.LabelTrademarks.Name = "LabelTrademarks"
        Me.LabelTrademarks.RightToLeft = CType(resources.GetObject("LabelTrademarks.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelTrademarks.Size = CType(resources.GetObject("LabelTrademarks.Size"), System.Drawing.Size)
        Me.LabelTrademarks.TabIndex = CType(resources.GetObject("LabelTrademarks.TabIndex"), Integer)
        Me.LabelTrademarks.Text = resources.GetString("LabelTrademarks.Text")
        Me.LabelTrademarks.TextAlign = CType(resources.GetObject("LabelTrademarks.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelTrademarks.Visible = CType(resources.GetObject("LabelTrademarks.Visible"), Boolean)
        '
        'PictureBoxOptionsBackground
        '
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
        '
        'PictureBoxTitelBg
        '
        Me.PictureBoxTitelBg.AccessibleDescription = resources.GetString("PictureBoxTitelBg.AccessibleDescription")
        Me.PictureBoxTitelBg.AccessibleName = resources.GetString("PictureBoxTitelBg.AccessibleName")
        Me.PictureBoxTitelBg.Anchor = CType(resources.GetObject("PictureBoxTitelBg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxTitelBg.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxTitelBg.BackgroundImage = CType(resources.GetObject("PictureBoxTitelBg.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxTitelBg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxTitelBg.Dock = CType(resources.GetObject("PictureBoxTitelBg.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxTitelBg.Enabled = CType(resources.GetObject("PictureBoxTitelBg.Enabled"), Boolean)
        Me.PictureBoxTitelBg.Font = CType(resources.GetObject("PictureBoxTitelBg.Font"), System.Drawing.Font)
        Me.PictureBoxTitelBg.Image = CType(resources.GetObject("PictureBoxTitelBg.Image"), System.Drawing.Image)
        Me.PictureBoxTitelBg.ImeMode = CType(resources.GetObject("PictureBoxTitelBg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxTitelBg.Location = CType(resources.GetObject("PictureBoxTitelBg.Location"), System.Drawing.Point)
        Me.PictureBoxTitelBg.Name = "PictureBoxTitelBg"
        Me.PictureBoxTitelBg.RightToLeft = CType(resources.GetObject("PictureBoxTitelBg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxTitelBg.Size = CType(resources.GetObject("PictureBoxTitelBg.Size"), System.Drawing.Size)
        Me.PictureBoxTitelBg.SizeMode = CType(resources.GetObject("PictureBoxTitelBg.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxTitelBg.TabIndex = CType(resources.GetObject("PictureBoxTitelBg.TabIndex"), Integer)
        Me.PictureBoxTitelBg.TabStop = False
        Me.PictureBoxTitelBg.Text = resources.GetString("PictureBoxTitelBg.Text")
        Me.PictureBoxTitelBg.Visible = CType(resources.GetObject("PictureBoxTitelBg.Visible"), Boolean)
        '
        'UserControlContainerInfo
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.LabelGlacialThnx)
        Me.Controls.Add(Me.LabelThnx)
        Me.Controls.Add(Me.LabelThnxIntro)
        Me.Controls.Add(Me.LabelTrademarks)
        Me.Controls.Add(Me.GlacialListControlInfo)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.PictureBoxTitelBg)
        Me.Controls.Add(Me.PictureBoxOptionsBackground)
        Me.Description = resources.GetString("$this.Description")
        Me.DisplayName = resources.GetString("$this.DisplayName")
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "UserControlContainerInfo"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.PanelBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
