<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlDriveChecker
    Inherits gallelin.UserControlLibrary.UserControlTemplate

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GlacialListDrives As GlacialComponents.Controls.GlacialList
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents LabelDrivesRefresh As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents ImageListDrives As System.Windows.Forms.ImageList
    Friend WithEvents LabelDrivesSave As gallelin.UserControlLibrary.ImageButton


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlDriveChecker))
        Dim ColumnHeader22 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim ColumnHeader23 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim ColumnHeader24 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim ColumnHeader25 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim ColumnHeader26 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim ColumnHeader27 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Me.GlacialListDrives = New GlacialComponents.Controls.GlacialList
        Me.ImageListDrives = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBottom = New System.Windows.Forms.Panel
        Me.LabelDrivesSave = New gallelin.UserControlLibrary.ImageButton
        Me.LabelDrivesRefresh = New gallelin.UserControlLibrary.ImageButton
        Me.PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'GlacialListDrives
        '
        Me.GlacialListDrives.AccessibleDescription = resources.GetString("GlacialListDrives.AccessibleDescription")
        Me.GlacialListDrives.AccessibleName = resources.GetString("GlacialListDrives.AccessibleName")
        Me.GlacialListDrives.AlternateBackground = System.Drawing.SystemColors.Control
        Me.GlacialListDrives.Anchor = CType(resources.GetObject("GlacialListDrives.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GlacialListDrives.AutoHeight = False
        Me.GlacialListDrives.BackColor = System.Drawing.Color.White
        Me.GlacialListDrives.BackgroundImage = CType(resources.GetObject("GlacialListDrives.BackgroundImage"), System.Drawing.Image)
        ColumnHeader22.CheckBoxAlign = System.Windows.Forms.HorizontalAlignment.Center
        ColumnHeader22.CheckBoxes = True
        ColumnHeader22.Name = "Column1"
        ColumnHeader22.Text = "Active"
        ColumnHeader22.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        ColumnHeader22.Width = 39
        ColumnHeader23.Name = "Column2"
        ColumnHeader23.Text = "ID"
        ColumnHeader23.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        ColumnHeader23.Width = 25
        ColumnHeader24.Name = "Column3"
        ColumnHeader24.Text = "Drive Type"
        ColumnHeader24.Width = 150
        ColumnHeader25.Name = "Column4"
        ColumnHeader25.Text = "Description"
        ColumnHeader25.Width = 250
        ColumnHeader26.Name = "Column5"
        ColumnHeader26.Text = "Size"
        ColumnHeader26.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        ColumnHeader27.Name = "Column6"
        ColumnHeader27.Text = "Free"
        ColumnHeader27.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.GlacialListDrives.Columns.AddRange(New GlacialComponents.Controls.GLColumn() {ColumnHeader22, ColumnHeader23, ColumnHeader24, ColumnHeader25, ColumnHeader26, ColumnHeader27})
        Me.GlacialListDrives.ControlStyle = GlacialComponents.Controls.GLControlStyles.XP
        Me.GlacialListDrives.Dock = CType(resources.GetObject("GlacialListDrives.Dock"), System.Windows.Forms.DockStyle)
        Me.GlacialListDrives.Enabled = CType(resources.GetObject("GlacialListDrives.Enabled"), Boolean)
        Me.GlacialListDrives.Font = CType(resources.GetObject("GlacialListDrives.Font"), System.Drawing.Font)
        Me.GlacialListDrives.GridColor = System.Drawing.SystemColors.Control
        Me.GlacialListDrives.GridTypes = GlacialComponents.Controls.GLGridTypes.gridNone
        Me.GlacialListDrives.HideSelection = True
        Me.GlacialListDrives.HotColumnTracking = True
        Me.GlacialListDrives.HotItemTracking = True
        Me.GlacialListDrives.HotTrackingColor = System.Drawing.SystemColors.Control
        Me.GlacialListDrives.ImageList = Me.ImageListDrives
        Me.GlacialListDrives.ImeMode = CType(resources.GetObject("GlacialListDrives.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GlacialListDrives.ItemHeight = 20
        Me.GlacialListDrives.Location = CType(resources.GetObject("GlacialListDrives.Location"), System.Drawing.Point)
        Me.GlacialListDrives.Name = "GlacialListDrives"
        Me.GlacialListDrives.RightToLeft = CType(resources.GetObject("GlacialListDrives.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GlacialListDrives.Selectable = False
        Me.GlacialListDrives.SelectedTextColor = System.Drawing.Color.White
        Me.GlacialListDrives.SelectionColor = System.Drawing.SystemColors.Control
        Me.GlacialListDrives.ShowBorder = False
        Me.GlacialListDrives.Size = CType(resources.GetObject("GlacialListDrives.Size"), System.Drawing.Size)
        Me.GlacialListDrives.TabIndex = CType(resources.GetObject("GlacialListDrives.TabIndex"), Integer)
        Me.GlacialListDrives.TabStop = False
        Me.GlacialListDrives.Text = resources.GetString("GlacialListDrives.Text")
        Me.GlacialListDrives.UnfocusedSelectionColor = System.Drawing.Color.Empty
        Me.GlacialListDrives.Visible = CType(resources.GetObject("GlacialListDrives.Visible"), Boolean)
        '
        'ImageListDrives
        '
        Me.ImageListDrives.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListDrives.ImageSize = CType(resources.GetObject("ImageListDrives.ImageSize"), System.Drawing.Size)
        Me.ImageListDrives.ImageStream = CType(resources.GetObject("ImageListDrives.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDrives.TransparentColor = System.Drawing.Color.Transparent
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
        Me.PanelBottom.Controls.Add(Me.LabelDrivesSave)
        Me.PanelBottom.Controls.Add(Me.LabelDrivesRefresh)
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
        'LabelDrivesSave
        '
        Me.LabelDrivesSave.AccessibleDescription = resources.GetString("LabelDrivesSave.AccessibleDescription")
        Me.LabelDrivesSave.AccessibleName = resources.GetString("LabelDrivesSave.AccessibleName")
        Me.LabelDrivesSave.Anchor = CType(resources.GetObject("LabelDrivesSave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelDrivesSave.AutoScroll = CType(resources.GetObject("LabelDrivesSave.AutoScroll"), Boolean)
        Me.LabelDrivesSave.AutoScrollMargin = CType(resources.GetObject("LabelDrivesSave.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelDrivesSave.AutoScrollMinSize = CType(resources.GetObject("LabelDrivesSave.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelDrivesSave.BackColor = System.Drawing.SystemColors.Control
        Me.LabelDrivesSave.BackgroundImage = CType(resources.GetObject("LabelDrivesSave.BackgroundImage"), System.Drawing.Image)
        Me.LabelDrivesSave.Dock = CType(resources.GetObject("LabelDrivesSave.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelDrivesSave.Enabled = CType(resources.GetObject("LabelDrivesSave.Enabled"), Boolean)
        Me.LabelDrivesSave.Font = CType(resources.GetObject("LabelDrivesSave.Font"), System.Drawing.Font)
        Me.LabelDrivesSave.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.System
        Me.LabelDrivesSave.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDrivesSave.ImageHover = Nothing
        Me.LabelDrivesSave.ImageNormal = Nothing
        Me.LabelDrivesSave.ImagePressed = Nothing
        Me.LabelDrivesSave.ImeMode = CType(resources.GetObject("LabelDrivesSave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelDrivesSave.Location = CType(resources.GetObject("LabelDrivesSave.Location"), System.Drawing.Point)
        Me.LabelDrivesSave.Name = "LabelDrivesSave"
        Me.LabelDrivesSave.RightToLeft = CType(resources.GetObject("LabelDrivesSave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelDrivesSave.Size = CType(resources.GetObject("LabelDrivesSave.Size"), System.Drawing.Size)
        Me.LabelDrivesSave.TabIndex = CType(resources.GetObject("LabelDrivesSave.TabIndex"), Integer)
        Me.LabelDrivesSave.Text = resources.GetString("LabelDrivesSave.Text")
        Me.LabelDrivesSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDrivesSave.Visible = CType(resources.GetObject("LabelDrivesSave.Visible"), Boolean)
        '
        'LabelDrivesRefresh
        '
        Me.LabelDrivesRefresh.AccessibleDescription = resources.GetString("LabelDrivesRefresh.AccessibleDescription")
        Me.LabelDrivesRefresh.AccessibleName = resources.GetString("LabelDrivesRefresh.AccessibleName")
        Me.LabelDrivesRefresh.Anchor = CType(resources.GetObject("LabelDrivesRefresh.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelDrivesRefresh.AutoScroll = CType(resources.GetObject("LabelDrivesRefresh.AutoScroll"), Boolean)
        Me.LabelDrivesRefresh.AutoScrollMargin = CType(resources.GetObject("LabelDrivesRefresh.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelDrivesRefresh.AutoScrollMinSize = CType(resources.GetObject("LabelDrivesRefresh.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelDrivesRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.LabelDrivesRefresh.BackgroundImage = CType(resources.GetObject("LabelDrivesRefresh.BackgroundImage"), System.Drawing.Image)
        Me.LabelDrivesRefresh.Dock = CType(resources.GetObject("LabelDrivesRefresh.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelDrivesRefresh.Enabled = CType(resources.GetObject("LabelDrivesRefresh.Enabled"), Boolean)
        Me.LabelDrivesRefresh.Font = CType(resources.GetObject("LabelDrivesRefresh.Font"), System.Drawing.Font)
        Me.LabelDrivesRefresh.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.System
        Me.LabelDrivesRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDrivesRefresh.ImageHover = Nothing
        Me.LabelDrivesRefresh.ImageNormal = Nothing
        Me.LabelDrivesRefresh.ImagePressed = Nothing
        Me.LabelDrivesRefresh.ImeMode = CType(resources.GetObject("LabelDrivesRefresh.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelDrivesRefresh.Location = CType(resources.GetObject("LabelDrivesRefresh.Location"), System.Drawing.Point)
        Me.LabelDrivesRefresh.Name = "LabelDrivesRefresh"
        Me.LabelDrivesRefresh.RightToLeft = CType(resources.GetObject("LabelDrivesRefresh.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelDrivesRefresh.Size = CType(resources.GetObject("LabelDrivesRefresh.Size"), System.Drawing.Size)
        Me.LabelDrivesRefresh.TabIndex = CType(resources.GetObject("LabelDrivesRefresh.TabIndex"), Integer)
        Me.LabelDrivesRefresh.Text = resources.GetString("LabelDrivesRefresh.Text")
        Me.LabelDrivesRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDrivesRefresh.Visible = CType(resources.GetObject("LabelDrivesRefresh.Visible"), Boolean)
        '
        'UserControlDriveChecker
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.GlacialListDrives)
        Me.Description = resources.GetString("$this.Description")
        Me.DisplayName = resources.GetString("$this.DisplayName")
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "UserControlDriveChecker"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.PanelBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
