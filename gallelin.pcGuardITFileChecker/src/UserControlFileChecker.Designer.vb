Partial Class UserControlFileChecker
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

    Friend WithEvents GlacialListFiles As GlacialComponents.Controls.GlacialList
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents LabelAddEntry As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents LabelDeleteEntry As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents LabelFilesRefresh As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents LabelFilesSave As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents ImageListFiles As System.Windows.Forms.ImageList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlFileChecker))
        Dim GlColumn1 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlColumn2 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlColumn3 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlColumn4 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlColumn5 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GlColumnActivity As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Me.GlacialListFiles = New GlacialComponents.Controls.GlacialList
        Me.ImageListFiles = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBottom = New System.Windows.Forms.Panel
        Me.LabelDeleteEntry = New gallelin.UserControlLibrary.ImageButton
        Me.LabelAddEntry = New gallelin.UserControlLibrary.ImageButton
        Me.LabelFilesSave = New gallelin.UserControlLibrary.ImageButton
        Me.LabelFilesRefresh = New gallelin.UserControlLibrary.ImageButton
        Me.PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'GlacialListFiles
        '
        Me.GlacialListFiles.AccessibleDescription = resources.GetString("GlacialListFiles.AccessibleDescription")
        Me.GlacialListFiles.AccessibleName = resources.GetString("GlacialListFiles.AccessibleName")
        Me.GlacialListFiles.AlternateBackground = System.Drawing.SystemColors.Control
        Me.GlacialListFiles.Anchor = CType(resources.GetObject("GlacialListFiles.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GlacialListFiles.AutoHeight = False
        Me.GlacialListFiles.BackColor = System.Drawing.Color.White
        Me.GlacialListFiles.BackgroundImage = CType(resources.GetObject("GlacialListFiles.BackgroundImage"), System.Drawing.Image)
        GlColumn1.CheckBoxAlign = System.Windows.Forms.HorizontalAlignment.Center
        GlColumn1.CheckBoxes = True
        GlColumn1.Name = "Column1"
        GlColumn1.Text = "Active"
        GlColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GlColumn1.Width = 39
        GlColumn2.Name = "Column2"
        GlColumn2.Text = "File Path and Name"
        GlColumn2.Width = 350
        GlColumn3.Name = "Column3"
        GlColumn3.Text = "Size"
        GlColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GlColumn3.Width = 80
        GlColumn4.ItemComparerType = CType(2, GlacialComponents.Controls.Common.ItemComparerTypes)
        GlColumn4.Name = "Column4"
        GlColumn4.SortType = CType(2, GlacialComponents.Controls.Common.SortTypes)
        GlColumn4.Text = "File Date"
        GlColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GlColumn4.Width = 120
        GlColumn5.Name = "Column5"
        GlColumn5.Text = "Attributes"
        GlColumnActivity.ActivatedEmbeddedType = CType(3, GlacialComponents.Controls.Common.ActivatedEmbeddedTypes)
        GlColumnActivity.Name = "ColumnActivity"
        GlColumnActivity.Text = "Activity"
        GlColumnActivity.Width = 200
        Me.GlacialListFiles.Columns.AddRange(New GlacialComponents.Controls.GLColumn() {GlColumn1, GlColumn2, GlColumn3, GlColumn4, GlColumn5, GlColumnActivity})
        Me.GlacialListFiles.ControlStyle = CType(2, GlacialComponents.Controls.GLControlStyles)
        Me.GlacialListFiles.Dock = CType(resources.GetObject("GlacialListFiles.Dock"), System.Windows.Forms.DockStyle)
        Me.GlacialListFiles.Enabled = CType(resources.GetObject("GlacialListFiles.Enabled"), Boolean)
        Me.GlacialListFiles.Font = CType(resources.GetObject("GlacialListFiles.Font"), System.Drawing.Font)
        Me.GlacialListFiles.GridColor = System.Drawing.SystemColors.Control
        Me.GlacialListFiles.GridTypes = CType(0, GlacialComponents.Controls.GLGridTypes)
        Me.GlacialListFiles.HideSelection = True
        Me.GlacialListFiles.HotColumnTracking = True
        Me.GlacialListFiles.HotItemTracking = True
        Me.GlacialListFiles.HotTrackingColor = System.Drawing.SystemColors.Control
        Me.GlacialListFiles.ImageList = Me.ImageListFiles
        Me.GlacialListFiles.ImeMode = CType(resources.GetObject("GlacialListFiles.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GlacialListFiles.ItemHeight = 20
        Me.GlacialListFiles.Location = CType(resources.GetObject("GlacialListFiles.Location"), System.Drawing.Point)
        Me.GlacialListFiles.Name = "GlacialListFiles"
        Me.GlacialListFiles.RightToLeft = CType(resources.GetObject("GlacialListFiles.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GlacialListFiles.SelectedTextColor = System.Drawing.Color.White
        Me.GlacialListFiles.SelectionColor = System.Drawing.SystemColors.Control
        Me.GlacialListFiles.ShowBorder = False
        Me.GlacialListFiles.Size = CType(resources.GetObject("GlacialListFiles.Size"), System.Drawing.Size)
        Me.GlacialListFiles.TabIndex = CType(resources.GetObject("GlacialListFiles.TabIndex"), Integer)
        Me.GlacialListFiles.TabStop = False
        Me.GlacialListFiles.Text = resources.GetString("GlacialListFiles.Text")
        Me.GlacialListFiles.UnfocusedSelectionColor = System.Drawing.Color.Empty
        Me.GlacialListFiles.Visible = CType(resources.GetObject("GlacialListFiles.Visible"), Boolean)
        '
        'ImageListFiles
        '
        Me.ImageListFiles.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListFiles.ImageSize = CType(resources.GetObject("ImageListFiles.ImageSize"), System.Drawing.Size)
        Me.ImageListFiles.TransparentColor = System.Drawing.Color.Black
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
        Me.PanelBottom.Controls.Add(Me.LabelDeleteEntry)
        Me.PanelBottom.Controls.Add(Me.LabelAddEntry)
        Me.PanelBottom.Controls.Add(Me.LabelFilesSave)
        Me.PanelBottom.Controls.Add(Me.LabelFilesRefresh)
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
        'LabelDeleteEntry
        '
        Me.LabelDeleteEntry.AccessibleDescription = resources.GetString("LabelDeleteEntry.AccessibleDescription")
        Me.LabelDeleteEntry.AccessibleName = resources.GetString("LabelDeleteEntry.AccessibleName")
        Me.LabelDeleteEntry.Anchor = CType(resources.GetObject("LabelDeleteEntry.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelDeleteEntry.AutoScroll = CType(resources.GetObject("LabelDeleteEntry.AutoScroll"), Boolean)
        Me.LabelDeleteEntry.AutoScrollMargin = CType(resources.GetObject("LabelDeleteEntry.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelDeleteEntry.AutoScrollMinSize = CType(resources.GetObject("LabelDeleteEntry.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelDeleteEntry.BackColor = System.Drawing.SystemColors.Control
        Me.LabelDeleteEntry.BackgroundImage = CType(resources.GetObject("LabelDeleteEntry.BackgroundImage"), System.Drawing.Image)
        Me.LabelDeleteEntry.Dock = CType(resources.GetObject("LabelDeleteEntry.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelDeleteEntry.Enabled = CType(resources.GetObject("LabelDeleteEntry.Enabled"), Boolean)
        Me.LabelDeleteEntry.Font = CType(resources.GetObject("LabelDeleteEntry.Font"), System.Drawing.Font)
        Me.LabelDeleteEntry.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.User
        Me.LabelDeleteEntry.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDeleteEntry.ImageHover = Nothing
        Me.LabelDeleteEntry.ImageNormal = Nothing
        Me.LabelDeleteEntry.ImagePressed = Nothing
        Me.LabelDeleteEntry.ImeMode = CType(resources.GetObject("LabelDeleteEntry.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelDeleteEntry.Location = CType(resources.GetObject("LabelDeleteEntry.Location"), System.Drawing.Point)
        Me.LabelDeleteEntry.Name = "LabelDeleteEntry"
        Me.LabelDeleteEntry.RightToLeft = CType(resources.GetObject("LabelDeleteEntry.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelDeleteEntry.Size = CType(resources.GetObject("LabelDeleteEntry.Size"), System.Drawing.Size)
        Me.LabelDeleteEntry.TabIndex = CType(resources.GetObject("LabelDeleteEntry.TabIndex"), Integer)
        Me.LabelDeleteEntry.Text = resources.GetString("LabelDeleteEntry.Text")
        Me.LabelDeleteEntry.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDeleteEntry.Visible = CType(resources.GetObject("LabelDeleteEntry.Visible"), Boolean)
        '
        'LabelAddEntry
        '
        Me.LabelAddEntry.AccessibleDescription = resources.GetString("LabelAddEntry.AccessibleDescription")
        Me.LabelAddEntry.AccessibleName = resources.GetString("LabelAddEntry.AccessibleName")
        Me.LabelAddEntry.Anchor = CType(resources.GetObject("LabelAddEntry.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelAddEntry.AutoScroll = CType(resources.GetObject("LabelAddEntry.AutoScroll"), Boolean)
        Me.LabelAddEntry.AutoScrollMargin = CType(resources.GetObject("LabelAddEntry.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelAddEntry.AutoScrollMinSize = CType(resources.GetObject("LabelAddEntry.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelAddEntry.BackColor = System.Drawing.SystemColors.Control
        Me.LabelAddEntry.BackgroundImage = CType(resources.GetObject("LabelAddEntry.BackgroundImage"), System.Drawing.Image)
        Me.LabelAddEntry.Dock = CType(resources.GetObject("LabelAddEntry.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelAddEntry.Enabled = CType(resources.GetObject("LabelAddEntry.Enabled"), Boolean)
        Me.LabelAddEntry.Font = CType(resources.GetObject("LabelAddEntry.Font"), System.Drawing.Font)
        Me.LabelAddEntry.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.User
        Me.LabelAddEntry.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelAddEntry.ImageHover = Nothing
        Me.LabelAddEntry.ImageNormal = Nothing
        Me.LabelAddEntry.ImagePressed = Nothing
        Me.LabelAddEntry.ImeMode = CType(resources.GetObject("LabelAddEntry.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelAddEntry.Location = CType(resources.GetObject("LabelAddEntry.Location"), System.Drawing.Point)
        Me.LabelAddEntry.Name = "LabelAddEntry"
        Me.LabelAddEntry.RightToLeft = CType(resources.GetObject("LabelAddEntry.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelAddEntry.Size = CType(resources.GetObject("LabelAddEntry.Size"), System.Drawing.Size)
        Me.LabelAddEntry.TabIndex = CType(resources.GetObject("LabelAddEntry.TabIndex"), Integer)
        Me.LabelAddEntry.Text = resources.GetString("LabelAddEntry.Text")
        Me.LabelAddEntry.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelAddEntry.Visible = CType(resources.GetObject("LabelAddEntry.Visible"), Boolean)
        '
        'LabelFilesSave
        '
        Me.LabelFilesSave.AccessibleDescription = resources.GetString("LabelFilesSave.AccessibleDescription")
        Me.LabelFilesSave.AccessibleName = resources.GetString("LabelFilesSave.AccessibleName")
        Me.LabelFilesSave.Anchor = CType(resources.GetObject("LabelFilesSave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelFilesSave.AutoScroll = CType(resources.GetObject("LabelFilesSave.AutoScroll"), Boolean)
        Me.LabelFilesSave.AutoScrollMargin = CType(resources.GetObject("LabelFilesSave.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelFilesSave.AutoScrollMinSize = CType(resources.GetObject("LabelFilesSave.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelFilesSave.BackColor = System.Drawing.SystemColors.Control
        Me.LabelFilesSave.BackgroundImage = CType(resources.GetObject("LabelFilesSave.BackgroundImage"), System.Drawing.Image)
        Me.LabelFilesSave.Dock = CType(resources.GetObject("LabelFilesSave.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelFilesSave.Enabled = CType(resources.GetObject("LabelFilesSave.Enabled"), Boolean)
        Me.LabelFilesSave.Font = CType(resources.GetObject("LabelFilesSave.Font"), System.Drawing.Font)
        Me.LabelFilesSave.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.User
        Me.LabelFilesSave.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFilesSave.ImageHover = Nothing
        Me.LabelFilesSave.ImageNormal = Nothing
        Me.LabelFilesSave.ImagePressed = Nothing
        Me.LabelFilesSave.ImeMode = CType(resources.GetObject("LabelFilesSave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelFilesSave.Location = CType(resources.GetObject("LabelFilesSave.Location"), System.Drawing.Point)
        Me.LabelFilesSave.Name = "LabelFilesSave"
        Me.LabelFilesSave.RightToLeft = CType(resources.GetObject("LabelFilesSave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelFilesSave.Size = CType(resources.GetObject("LabelFilesSave.Size"), System.Drawing.Size)
        Me.LabelFilesSave.TabIndex = CType(resources.GetObject("LabelFilesSave.TabIndex"), Integer)
        Me.LabelFilesSave.Text = resources.GetString("LabelFilesSave.Text")
        Me.LabelFilesSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFilesSave.Visible = CType(resources.GetObject("LabelFilesSave.Visible"), Boolean)
        '
        'LabelFilesRefresh
        '
        Me.LabelFilesRefresh.AccessibleDescription = resources.GetString("LabelFilesRefresh.AccessibleDescription")
        Me.LabelFilesRefresh.AccessibleName = resources.GetString("LabelFilesRefresh.AccessibleName")
        Me.LabelFilesRefresh.Anchor = CType(resources.GetObject("LabelFilesRefresh.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelFilesRefresh.AutoScroll = CType(resources.GetObject("LabelFilesRefresh.AutoScroll"), Boolean)
        Me.LabelFilesRefresh.AutoScrollMargin = CType(resources.GetObject("LabelFilesRefresh.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelFilesRefresh.AutoScrollMinSize = CType(resources.GetObject("LabelFilesRefresh.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelFilesRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.LabelFilesRefresh.BackgroundImage = CType(resources.GetObject("LabelFilesRefresh.BackgroundImage"), System.Drawing.Image)
        Me.LabelFilesRefresh.Dock = CType(resources.GetObject("LabelFilesRefresh.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelFilesRefresh.Enabled = CType(resources.GetObject("LabelFilesRefresh.Enabled"), Boolean)
        Me.LabelFilesRefresh.Font = CType(resources.GetObject("LabelFilesRefresh.Font"), System.Drawing.Font)
        Me.LabelFilesRefresh.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.User
        Me.LabelFilesRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFilesRefresh.ImageHover = Nothing
        Me.LabelFilesRefresh.ImageNormal = Nothing
        Me.LabelFilesRefresh.ImagePressed = Nothing
        Me.LabelFilesRefresh.ImeMode = CType(resources.GetObject("LabelFilesRefresh.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelFilesRefresh.Location = CType(resources.GetObject("LabelFilesRefresh.Location"), System.Drawing.Point)
        Me.LabelFilesRefresh.Name = "LabelFilesRefresh"
        Me.LabelFilesRefresh.RightToLeft = CType(resources.GetObject("LabelFilesRefresh.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelFilesRefresh.Size = CType(resources.GetObject("LabelFilesRefresh.Size"), System.Drawing.Size)
        Me.LabelFilesRefresh.TabIndex = CType(resources.GetObject("LabelFilesRefresh.TabIndex"), Integer)
        Me.LabelFilesRefresh.Text = resources.GetString("LabelFilesRefresh.Text")
        Me.LabelFilesRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFilesRefresh.Visible = CType(resources.GetObject("LabelFilesRefresh.Visible"), Boolean)
        '
        'UserControlFileChecker
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.GlacialListFiles)
        Me.Description = resources.GetString("$this.Description")
        Me.DisplayName = resources.GetString("$this.DisplayName")
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "UserControlFileChecker"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.PanelBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
