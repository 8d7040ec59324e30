Partial Class UserControlEventLogViewer
    Inherits gallelin.UserControlLibrary.UserControlTemplate

    Friend WithEvents ImageListEventLogIcon As System.Windows.Forms.ImageList
    Friend WithEvents EventLogReader As System.Diagnostics.EventLog
    Friend WithEvents ComboBoxSelectEventlog As System.Windows.Forms.ComboBox
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents GlacialListEventLog As GlacialComponents.Controls.GlacialList
    Friend WithEvents LabelEventLogSelect As System.Windows.Forms.Label
    Friend WithEvents LabelEventSave As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents LabelEventRefresh As gallelin.UserControlLibrary.ImageButton

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlEventLogViewer))
        Me.GlacialListEventLog = New GlacialComponents.Controls.GlacialList
        Me.ImageListEventLogIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelEventSave = New gallelin.UserControlLibrary.ImageButton
        Me.LabelEventRefresh = New gallelin.UserControlLibrary.ImageButton
        Me.LabelEventLogSelect = New System.Windows.Forms.Label
        Me.ComboBoxSelectEventlog = New System.Windows.Forms.ComboBox
        Me.PanelBottom = New System.Windows.Forms.Panel
        Me.EventLogReader = New System.Diagnostics.EventLog
        Me.PanelBottom.SuspendLayout()
        CType(Me.EventLogReader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GlacialListEventLog
        '
        Me.GlacialListEventLog.AccessibleDescription = resources.GetString("GlacialListEventLog.AccessibleDescription")
        Me.GlacialListEventLog.AccessibleName = resources.GetString("GlacialListEventLog.AccessibleName")
        Me.GlacialListEventLog.AlternateBackground = System.Drawing.SystemColors.Control
        Me.GlacialListEventLog.Anchor = CType(resources.GetObject("GlacialListEventLog.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GlacialListEventLog.AutoHeight = False
        Me.GlacialListEventLog.BackColor = System.Drawing.Color.White
        Me.GlacialListEventLog.BackgroundImage = CType(resources.GetObject("GlacialListEventLog.BackgroundImage"), System.Drawing.Image)
        Dim GLColumn1 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GLColumn2 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GLColumn3 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GLColumn4 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GLColumn5 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GLColumn6 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        Dim GLColumn7 As GlacialComponents.Controls.GLColumn = New GlacialComponents.Controls.GLColumn
        GLColumn1.CheckBoxAlign = System.Windows.Forms.HorizontalAlignment.Center
        GLColumn1.CheckBoxes = True
        GLColumn1.Name = "Column1"
        GLColumn1.SortType = GlacialComponents.Controls.Common.SortTypes.String
        GLColumn1.Text = "Active"
        GLColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GLColumn1.Width = 39
        GLColumn2.Name = "Column2"
        GLColumn2.SortType = GlacialComponents.Controls.Common.SortTypes.String
        GLColumn2.Text = "Type"
        GLColumn3.Name = "Column3"
        GLColumn3.SortType = GlacialComponents.Controls.Common.SortTypes.String
        GLColumn3.Text = "Source"
        GLColumn3.Width = 200
        GLColumn4.Name = "Column4"
        GLColumn4.SortType = GlacialComponents.Controls.Common.SortTypes.String
        GLColumn4.Text = "Category"
        GLColumn4.Width = 150
        GLColumn5.ItemComparerType = GlacialComponents.Controls.Common.ItemComparerTypes.Integer
        GLColumn5.Name = "Column5"
        GLColumn5.Text = "Event"
        GLColumn5.Width = 60
        GLColumn6.Name = "Column6"
        GLColumn6.SortType = GlacialComponents.Controls.Common.SortTypes.String
        GLColumn6.Text = "User"
        GLColumn6.Width = 150
        GLColumn7.CheckBoxAlign = System.Windows.Forms.HorizontalAlignment.Center
        GLColumn7.CheckBoxes = True
        GLColumn7.Name = "Column7"
        GLColumn7.SortType = GlacialComponents.Controls.Common.SortTypes.String
        GLColumn7.Text = "Urgent"
        GLColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GLColumn7.Width = 45
        Me.GlacialListEventLog.Columns.AddRange(New GlacialComponents.Controls.GLColumn() {GLColumn1, GLColumn2, GLColumn3, GLColumn4, GLColumn5, GLColumn6, GLColumn7})
        Me.GlacialListEventLog.ControlStyle = GlacialComponents.Controls.GLControlStyles.FlatControl
        Me.GlacialListEventLog.Dock = CType(resources.GetObject("GlacialListEventLog.Dock"), System.Windows.Forms.DockStyle)
        Me.GlacialListEventLog.Enabled = CType(resources.GetObject("GlacialListEventLog.Enabled"), Boolean)
        Me.GlacialListEventLog.Font = CType(resources.GetObject("GlacialListEventLog.Font"), System.Drawing.Font)
        Me.GlacialListEventLog.GridColor = System.Drawing.SystemColors.Control
        Me.GlacialListEventLog.GridTypes = GlacialComponents.Controls.GLGridTypes.None
        Me.GlacialListEventLog.HideSelection = True
        Me.GlacialListEventLog.HotColumnTracking = True
        Me.GlacialListEventLog.HotItemTracking = True
        Me.GlacialListEventLog.HotTrackingColor = System.Drawing.SystemColors.Control
        Me.GlacialListEventLog.ImageList = Me.ImageListEventLogIcon
        Me.GlacialListEventLog.ImeMode = CType(resources.GetObject("GlacialListEventLog.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GlacialListEventLog.ItemHeight = 20
        Me.GlacialListEventLog.Location = CType(resources.GetObject("GlacialListEventLog.Location"), System.Drawing.Point)
        Me.GlacialListEventLog.Name = "GlacialListEventLog"
        Me.GlacialListEventLog.RightToLeft = CType(resources.GetObject("GlacialListEventLog.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GlacialListEventLog.Selectable = False
        Me.GlacialListEventLog.SelectedTextColor = System.Drawing.Color.White
        Me.GlacialListEventLog.SelectionColor = System.Drawing.SystemColors.Control
        Me.GlacialListEventLog.ShowBorder = False
        Me.GlacialListEventLog.Size = CType(resources.GetObject("GlacialListEventLog.Size"), System.Drawing.Size)
        Me.GlacialListEventLog.TabIndex = CType(resources.GetObject("GlacialListEventLog.TabIndex"), Integer)
        Me.GlacialListEventLog.TabStop = False
        Me.GlacialListEventLog.Text = resources.GetString("GlacialListEventLog.Text")
        Me.GlacialListEventLog.UnfocusedSelectionColor = System.Drawing.Color.Empty
        Me.GlacialListEventLog.Visible = CType(resources.GetObject("GlacialListEventLog.Visible"), Boolean)
        '
        'ImageListEventLogIcon
        '
        Me.ImageListEventLogIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListEventLogIcon.ImageSize = CType(resources.GetObject("ImageListEventLogIcon.ImageSize"), System.Drawing.Size)
        Me.ImageListEventLogIcon.ImageStream = CType(resources.GetObject("ImageListEventLogIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListEventLogIcon.TransparentColor = System.Drawing.Color.Transparent
        '
        'LabelEventSave
        '
        Me.LabelEventSave.AccessibleDescription = resources.GetString("LabelEventSave.AccessibleDescription")
        Me.LabelEventSave.AccessibleName = resources.GetString("LabelEventSave.AccessibleName")
        Me.LabelEventSave.Anchor = CType(resources.GetObject("LabelEventSave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelEventSave.AutoScroll = CType(resources.GetObject("LabelEventSave.AutoScroll"), Boolean)
        Me.LabelEventSave.AutoScrollMargin = CType(resources.GetObject("LabelEventSave.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelEventSave.AutoScrollMinSize = CType(resources.GetObject("LabelEventSave.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelEventSave.BackColor = System.Drawing.SystemColors.Control
        Me.LabelEventSave.BackgroundImage = CType(resources.GetObject("LabelEventSave.BackgroundImage"), System.Drawing.Image)
        Me.LabelEventSave.Dock = CType(resources.GetObject("LabelEventSave.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelEventSave.Enabled = CType(resources.GetObject("LabelEventSave.Enabled"), Boolean)
        Me.LabelEventSave.Font = CType(resources.GetObject("LabelEventSave.Font"), System.Drawing.Font)
        Me.LabelEventSave.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.User
        Me.LabelEventSave.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelEventSave.ImageHover = Nothing
        Me.LabelEventSave.ImageNormal = Nothing
        Me.LabelEventSave.ImagePressed = Nothing
        Me.LabelEventSave.ImeMode = CType(resources.GetObject("LabelEventSave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelEventSave.Location = CType(resources.GetObject("LabelEventSave.Location"), System.Drawing.Point)
        Me.LabelEventSave.Name = "LabelEventSave"
        Me.LabelEventSave.RightToLeft = CType(resources.GetObject("LabelEventSave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelEventSave.Size = CType(resources.GetObject("LabelEventSave.Size"), System.Drawing.Size)
        Me.LabelEventSave.TabIndex = CType(resources.GetObject("LabelEventSave.TabIndex"), Integer)
        Me.LabelEventSave.Text = resources.GetString("LabelEventSave.Text")
        Me.LabelEventSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelEventSave.Visible = CType(resources.GetObject("LabelEventSave.Visible"), Boolean)
        '
        'LabelEventRefresh
        '
        Me.LabelEventRefresh.AccessibleDescription = resources.GetString("LabelEventRefresh.AccessibleDescription")
        Me.LabelEventRefresh.AccessibleName = resources.GetString("LabelEventRefresh.AccessibleName")
        Me.LabelEventRefresh.Anchor = CType(resources.GetObject("LabelEventRefresh.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelEventRefresh.AutoScroll = CType(resources.GetObject("LabelEventRefresh.AutoScroll"), Boolean)
        Me.LabelEventRefresh.AutoScrollMargin = CType(resources.GetObject("LabelEventRefresh.AutoScrollMargin"), System.Drawing.Size)
        Me.LabelEventRefresh.AutoScrollMinSize = CType(resources.GetObject("LabelEventRefresh.AutoScrollMinSize"), System.Drawing.Size)
        Me.LabelEventRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.LabelEventRefresh.BackgroundImage = CType(resources.GetObject("LabelEventRefresh.BackgroundImage"), System.Drawing.Image)
        Me.LabelEventRefresh.Dock = CType(resources.GetObject("LabelEventRefresh.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelEventRefresh.Enabled = CType(resources.GetObject("LabelEventRefresh.Enabled"), Boolean)
        Me.LabelEventRefresh.Font = CType(resources.GetObject("LabelEventRefresh.Font"), System.Drawing.Font)
        Me.LabelEventRefresh.GraphicsMode = gallelin.UserControlLibrary.ImageButton.Mode.User
        Me.LabelEventRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelEventRefresh.ImageHover = Nothing
        Me.LabelEventRefresh.ImageNormal = Nothing
        Me.LabelEventRefresh.ImagePressed = Nothing
        Me.LabelEventRefresh.ImeMode = CType(resources.GetObject("LabelEventRefresh.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelEventRefresh.Location = CType(resources.GetObject("LabelEventRefresh.Location"), System.Drawing.Point)
        Me.LabelEventRefresh.Name = "LabelEventRefresh"
        Me.LabelEventRefresh.RightToLeft = CType(resources.GetObject("LabelEventRefresh.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelEventRefresh.Size = CType(resources.GetObject("LabelEventRefresh.Size"), System.Drawing.Size)
        Me.LabelEventRefresh.TabIndex = CType(resources.GetObject("LabelEventRefresh.TabIndex"), Integer)
        Me.LabelEventRefresh.Text = resources.GetString("LabelEventRefresh.Text")
        Me.LabelEventRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelEventRefresh.Visible = CType(resources.GetObject("LabelEventRefresh.Visible"), Boolean)
        '
        'LabelEventLogSelect
        '
        Me.LabelEventLogSelect.AccessibleDescription = resources.GetString("LabelEventLogSelect.AccessibleDescription")
        Me.LabelEventLogSelect.AccessibleName = resources.GetString("LabelEventLogSelect.AccessibleName")
        Me.LabelEventLogSelect.Anchor = CType(resources.GetObject("LabelEventLogSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelEventLogSelect.AutoSize = CType(resources.GetObject("LabelEventLogSelect.AutoSize"), Boolean)
        Me.LabelEventLogSelect.Dock = CType(resources.GetObject("LabelEventLogSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelEventLogSelect.Enabled = CType(resources.GetObject("LabelEventLogSelect.Enabled"), Boolean)
        Me.LabelEventLogSelect.Font = CType(resources.GetObject("LabelEventLogSelect.Font"), System.Drawing.Font)
        Me.LabelEventLogSelect.Image = CType(resources.GetObject("LabelEventLogSelect.Image"), System.Drawing.Image)
        Me.LabelEventLogSelect.ImageAlign = CType(resources.GetObject("LabelEventLogSelect.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelEventLogSelect.ImageIndex = CType(resources.GetObject("LabelEventLogSelect.ImageIndex"), Integer)
        Me.LabelEventLogSelect.ImeMode = CType(resources.GetObject("LabelEventLogSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelEventLogSelect.Location = CType(resources.GetObject("LabelEventLogSelect.Location"), System.Drawing.Point)
        Me.LabelEventLogSelect.Name = "LabelEventLogSelect"
        Me.LabelEventLogSelect.RightToLeft = CType(resources.GetObject("LabelEventLogSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelEventLogSelect.Size = CType(resources.GetObject("LabelEventLogSelect.Size"), System.Drawing.Size)
        Me.LabelEventLogSelect.TabIndex = CType(resources.GetObject("LabelEventLogSelect.TabIndex"), Integer)
        Me.LabelEventLogSelect.Text = resources.GetString("LabelEventLogSelect.Text")
        Me.LabelEventLogSelect.TextAlign = CType(resources.GetObject("LabelEventLogSelect.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelEventLogSelect.Visible = CType(resources.GetObject("LabelEventLogSelect.Visible"), Boolean)
        '
        'ComboBoxSelectEventlog
        '
        Me.ComboBoxSelectEventlog.AccessibleDescription = resources.GetString("ComboBoxSelectEventlog.AccessibleDescription")
        Me.ComboBoxSelectEventlog.AccessibleName = resources.GetString("ComboBoxSelectEventlog.AccessibleName")
        Me.ComboBoxSelectEventlog.Anchor = CType(resources.GetObject("ComboBoxSelectEventlog.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxSelectEventlog.BackColor = System.Drawing.Color.White
        Me.ComboBoxSelectEventlog.BackgroundImage = CType(resources.GetObject("ComboBoxSelectEventlog.BackgroundImage"), System.Drawing.Image)
        Me.ComboBoxSelectEventlog.Dock = CType(resources.GetObject("ComboBoxSelectEventlog.Dock"), System.Windows.Forms.DockStyle)
        Me.ComboBoxSelectEventlog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSelectEventlog.Enabled = CType(resources.GetObject("ComboBoxSelectEventlog.Enabled"), Boolean)
        Me.ComboBoxSelectEventlog.Font = CType(resources.GetObject("ComboBoxSelectEventlog.Font"), System.Drawing.Font)
        Me.ComboBoxSelectEventlog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComboBoxSelectEventlog.ImeMode = CType(resources.GetObject("ComboBoxSelectEventlog.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ComboBoxSelectEventlog.IntegralHeight = CType(resources.GetObject("ComboBoxSelectEventlog.IntegralHeight"), Boolean)
        Me.ComboBoxSelectEventlog.ItemHeight = CType(resources.GetObject("ComboBoxSelectEventlog.ItemHeight"), Integer)
        Me.ComboBoxSelectEventlog.Location = CType(resources.GetObject("ComboBoxSelectEventlog.Location"), System.Drawing.Point)
        Me.ComboBoxSelectEventlog.MaxDropDownItems = CType(resources.GetObject("ComboBoxSelectEventlog.MaxDropDownItems"), Integer)
        Me.ComboBoxSelectEventlog.MaxLength = CType(resources.GetObject("ComboBoxSelectEventlog.MaxLength"), Integer)
        Me.ComboBoxSelectEventlog.Name = "ComboBoxSelectEventlog"
        Me.ComboBoxSelectEventlog.RightToLeft = CType(resources.GetObject("ComboBoxSelectEventlog.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ComboBoxSelectEventlog.Size = CType(resources.GetObject("ComboBoxSelectEventlog.Size"), System.Drawing.Size)
        Me.ComboBoxSelectEventlog.TabIndex = CType(resources.GetObject("ComboBoxSelectEventlog.TabIndex"), Integer)
        Me.ComboBoxSelectEventlog.Text = resources.GetString("ComboBoxSelectEventlog.Text")
        Me.ComboBoxSelectEventlog.Visible = CType(resources.GetObject("ComboBoxSelectEventlog.Visible"), Boolean)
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
        Me.PanelBottom.Controls.Add(Me.LabelEventSave)
        Me.PanelBottom.Controls.Add(Me.LabelEventRefresh)
        Me.PanelBottom.Controls.Add(Me.LabelEventLogSelect)
        Me.PanelBottom.Controls.Add(Me.ComboBoxSelectEventlog)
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
        'EventLogReader
        '
        Me.EventLogReader.SynchronizingObject = Me
        '
        'UserControlEventLogViewer
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.GlacialListEventLog)
        Me.Description = resources.GetString("$this.Description")
        Me.DisplayName = resources.GetString("$this.DisplayName")
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "UserControlEventLogViewer"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.PanelBottom.ResumeLayout(False)
        CType(Me.EventLogReader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
