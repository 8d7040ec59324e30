<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEventLogDetails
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

    Friend WithEvents PictureBoxEventLogDetails As System.Windows.Forms.PictureBox
    Friend WithEvents PanelEventLogDetailsMain As System.Windows.Forms.Panel
    Friend WithEvents LabelEventLogDetailHeader As System.Windows.Forms.Label
    Friend WithEvents LabelDateTime As System.Windows.Forms.Label
    Friend WithEvents LabelDateTimeValue As System.Windows.Forms.Label
    Friend WithEvents LabelSourceValue As System.Windows.Forms.Label
    Friend WithEvents LabelSource As System.Windows.Forms.Label
    Friend WithEvents LabelCategoryValue As System.Windows.Forms.Label
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents LabelTypeValue As System.Windows.Forms.Label
    Friend WithEvents LabelType As System.Windows.Forms.Label
    Friend WithEvents LabelEventIdValue As System.Windows.Forms.Label
    Friend WithEvents LabelEventId As System.Windows.Forms.Label
    Friend WithEvents LabelUserValue As System.Windows.Forms.Label
    Friend WithEvents LabelUser As System.Windows.Forms.Label
    Friend WithEvents LabelMessageValue As System.Windows.Forms.Label
    Friend WithEvents LabelMessage As System.Windows.Forms.Label
    Friend WithEvents LabelMachineName As System.Windows.Forms.Label
    Friend WithEvents LabelMachineNameValue As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormEventLogDetails))
        Me.PictureBoxEventLogDetails = New System.Windows.Forms.PictureBox
        Me.PanelEventLogDetailsMain = New System.Windows.Forms.Panel
        Me.LabelMachineNameValue = New System.Windows.Forms.Label
        Me.LabelMachineName = New System.Windows.Forms.Label
        Me.LabelMessageValue = New System.Windows.Forms.Label
        Me.LabelMessage = New System.Windows.Forms.Label
        Me.LabelUserValue = New System.Windows.Forms.Label
        Me.LabelUser = New System.Windows.Forms.Label
        Me.LabelEventIdValue = New System.Windows.Forms.Label
        Me.LabelEventId = New System.Windows.Forms.Label
        Me.LabelTypeValue = New System.Windows.Forms.Label
        Me.LabelType = New System.Windows.Forms.Label
        Me.LabelCategoryValue = New System.Windows.Forms.Label
        Me.LabelCategory = New System.Windows.Forms.Label
        Me.LabelSourceValue = New System.Windows.Forms.Label
        Me.LabelSource = New System.Windows.Forms.Label
        Me.LabelDateTimeValue = New System.Windows.Forms.Label
        Me.LabelDateTime = New System.Windows.Forms.Label
        Me.LabelEventLogDetailHeader = New System.Windows.Forms.Label
        Me.PanelEventLogDetailsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBoxEventLogDetails
        '
        Me.PictureBoxEventLogDetails.AccessibleDescription = resources.GetString("PictureBoxEventLogDetails.AccessibleDescription")
        Me.PictureBoxEventLogDetails.AccessibleName = resources.GetString("PictureBoxEventLogDetails.AccessibleName")
        Me.PictureBoxEventLogDetails.Anchor = CType(resources.GetObject("PictureBoxEventLogDetails.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxEventLogDetails.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxEventLogDetails.BackgroundImage = CType(resources.GetObject("PictureBoxEventLogDetails.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxEventLogDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxEventLogDetails.Dock = CType(resources.GetObject("PictureBoxEventLogDetails.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBoxEventLogDetails.Enabled = CType(resources.GetObject("PictureBoxEventLogDetails.Enabled"), Boolean)
        Me.PictureBoxEventLogDetails.Font = CType(resources.GetObject("PictureBoxEventLogDetails.Font"), System.Drawing.Font)
        Me.PictureBoxEventLogDetails.Image = CType(resources.GetObject("PictureBoxEventLogDetails.Image"), System.Drawing.Image)
        Me.PictureBoxEventLogDetails.ImeMode = CType(resources.GetObject("PictureBoxEventLogDetails.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBoxEventLogDetails.Location = CType(resources.GetObject("PictureBoxEventLogDetails.Location"), System.Drawing.Point)
        Me.PictureBoxEventLogDetails.Name = "PictureBoxEventLogDetails"
        Me.PictureBoxEventLogDetails.RightToLeft = CType(resources.GetObject("PictureBoxEventLogDetails.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBoxEventLogDetails.Size = CType(resources.GetObject("PictureBoxEventLogDetails.Size"), System.Drawing.Size)
        Me.PictureBoxEventLogDetails.SizeMode = CType(resources.GetObject("PictureBoxEventLogDetails.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBoxEventLogDetails.TabIndex = CType(resources.GetObject("PictureBoxEventLogDetails.TabIndex"), Integer)
        Me.PictureBoxEventLogDetails.TabStop = False
        Me.PictureBoxEventLogDetails.Text = resources.GetString("PictureBoxEventLogDetails.Text")
        Me.PictureBoxEventLogDetails.Visible = CType(resources.GetObject("PictureBoxEventLogDetails.Visible"), Boolean)
        '
        'PanelEventLogDetailsMain
        '
        Me.PanelEventLogDetailsMain.AccessibleDescription = resources.GetString("PanelEventLogDetailsMain.AccessibleDescription")
        Me.PanelEventLogDetailsMain.AccessibleName = resources.GetString("PanelEventLogDetailsMain.AccessibleName")
        Me.PanelEventLogDetailsMain.Anchor = CType(resources.GetObject("PanelEventLogDetailsMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PanelEventLogDetailsMain.AutoScroll = CType(resources.GetObject("PanelEventLogDetailsMain.AutoScroll"), Boolean)
        Me.PanelEventLogDetailsMain.AutoScrollMargin = CType(resources.GetObject("PanelEventLogDetailsMain.AutoScrollMargin"), System.Drawing.Size)
        Me.PanelEventLogDetailsMain.AutoScrollMinSize = CType(resources.GetObject("PanelEventLogDetailsMain.AutoScrollMinSize"), System.Drawing.Size)
        Me.PanelEventLogDetailsMain.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PanelEventLogDetailsMain.BackgroundImage = CType(resources.GetObject("PanelEventLogDetailsMain.BackgroundImage"), System.Drawing.Image)
        Me.PanelEventLogDetailsMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelMachineNameValue)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelMachineName)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelMessageValue)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelMessage)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelUserValue)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelUser)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelEventIdValue)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelEventId)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelTypeValue)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelType)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelCategoryValue)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelCategory)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelSourceValue)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelSource)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelDateTimeValue)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelDateTime)
        Me.PanelEventLogDetailsMain.Controls.Add(Me.LabelEventLogDetailHeader)
        Me.PanelEventLogDetailsMain.Dock = CType(resources.GetObject("PanelEventLogDetailsMain.Dock"), System.Windows.Forms.DockStyle)
        Me.PanelEventLogDetailsMain.Enabled = CType(resources.GetObject("PanelEventLogDetailsMain.Enabled"), Boolean)
        Me.PanelEventLogDetailsMain.Font = CType(resources.GetObject("PanelEventLogDetailsMain.Font"), System.Drawing.Font)
        Me.PanelEventLogDetailsMain.ImeMode = CType(resources.GetObject("PanelEventLogDetailsMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PanelEventLogDetailsMain.Location = CType(resources.GetObject("PanelEventLogDetailsMain.Location"), System.Drawing.Point)
        Me.PanelEventLogDetailsMain.Name = "PanelEventLogDetailsMain"
        Me.PanelEventLogDetailsMain.RightToLeft = CType(resources.GetObject("PanelEventLogDetailsMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PanelEventLogDetailsMain.Size = CType(resources.GetObject("PanelEventLogDetailsMain.Size"), System.Drawing.Size)
        Me.PanelEventLogDetailsMain.TabIndex = CType(resources.GetObject("PanelEventLogDetailsMain.TabIndex"), Integer)
        Me.PanelEventLogDetailsMain.Text = resources.GetString("PanelEventLogDetailsMain.Text")
        Me.PanelEventLogDetailsMain.Visible = CType(resources.GetObject("PanelEventLogDetailsMain.Visible"), Boolean)
        '
        'LabelMachineNameValue
        '
        Me.LabelMachineNameValue.AccessibleDescription = resources.GetString("LabelMachineNameValue.AccessibleDescription")
        Me.LabelMachineNameValue.AccessibleName = resources.GetString("LabelMachineNameValue.AccessibleName")
        Me.LabelMachineNameValue.Anchor = CType(resources.GetObject("LabelMachineNameValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelMachineNameValue.AutoSize = CType(resources.GetObject("LabelMachineNameValue.AutoSize"), Boolean)
        Me.LabelMachineNameValue.BackColor = System.Drawing.SystemColors.Control
        Me.LabelMachineNameValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelMachineNameValue.Dock = CType(resources.GetObject("LabelMachineNameValue.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelMachineNameValue.Enabled = CType(resources.GetObject("LabelMachineNameValue.Enabled"), Boolean)
        Me.LabelMachineNameValue.Font = CType(resources.GetObject("LabelMachineNameValue.Font"), System.Drawing.Font)
        Me.LabelMachineNameValue.Image = CType(resources.GetObject("LabelMachineNameValue.Image"), System.Drawing.Image)
        Me.LabelMachineNameValue.ImageAlign = CType(resources.GetObject("LabelMachineNameValue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelMachineNameValue.ImageIndex = CType(resources.GetObject("LabelMachineNameValue.ImageIndex"), Integer)
        Me.LabelMachineNameValue.ImeMode = CType(resources.GetObject("LabelMachineNameValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelMachineNameValue.Location = CType(resources.GetObject("LabelMachineNameValue.Location"), System.Drawing.Point)
        Me.LabelMachineNameValue.Name = "LabelMachineNameValue"
        Me.LabelMachineNameValue.RightToLeft = CType(resources.GetObject("LabelMachineNameValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelMachineNameValue.Size = CType(resources.GetObject("LabelMachineNameValue.Size"), System.Drawing.Size)
        Me.LabelMachineNameValue.TabIndex = CType(resources.GetObject("LabelMachineNameValue.TabIndex"), Integer)
        Me.LabelMachineNameValue.Text = resources.GetString("LabelMachineNameValue.Text")
        Me.LabelMachineNameValue.TextAlign = CType(resources.GetObject("LabelMachineNameValue.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelMachineNameValue.Visible = CType(resources.GetObject("LabelMachineNameValue.Visible"), Boolean)
        '
        'LabelMachineName
        '
        Me.LabelMachineName.AccessibleDescription = resources.GetString("LabelMachineName.AccessibleDescription")
        Me.LabelMachineName.AccessibleName = resources.GetString("LabelMachineName.AccessibleName")
        Me.LabelMachineName.Anchor = CType(resources.GetObject("LabelMachineName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelMachineName.AutoSize = CType(resources.GetObject("LabelMachineName.AutoSize"), Boolean)
        Me.LabelMachineName.Dock = CType(resources.GetObject("LabelMachineName.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelMachineName.Enabled = CType(resources.GetObject("LabelMachineName.Enabled"), Boolean)
        Me.LabelMachineName.Font = CType(resources.GetObject("LabelMachineName.Font"), System.Drawing.Font)
        Me.LabelMachineName.Image = CType(resources.GetObject("LabelMachineName.Image"), System.Drawing.Image)
        Me.LabelMachineName.ImageAlign = CType(resources.GetObject("LabelMachineName.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelMachineName.ImageIndex = CType(resources.GetObject("LabelMachineName.ImageIndex"), Integer)
        Me.LabelMachineName.ImeMode = CType(resources.GetObject("LabelMachineName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelMachineName.Location = CType(resources.GetObject("LabelMachineName.Location"), System.Drawing.Point)
        Me.LabelMachineName.Name = "LabelMachineName"
        Me.LabelMachineName.RightToLeft = CType(resources.GetObject("LabelMachineName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelMachineName.Size = CType(resources.GetObject("LabelMachineName.Size"), System.Drawing.Size)
        Me.LabelMachineName.TabIndex = CType(resources.GetObject("LabelMachineName.TabIndex"), Integer)
        Me.LabelMachineName.Text = resources.GetString("LabelMachineName.Text")
        Me.LabelMachineName.TextAlign = CType(resources.GetObject("LabelMachineName.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelMachineName.Visible = CType(resources.GetObject("LabelMachineName.Visible"), Boolean)
        '
        'LabelMessageValue
        '
        Me.LabelMessageValue.AccessibleDescription = resources.GetString("LabelMessageValue.AccessibleDescription")
        Me.LabelMessageValue.AccessibleName = resources.GetString("LabelMessageValue.AccessibleName")
        Me.LabelMessageValue.Anchor = CType(resources.GetObject("LabelMessageValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelMessageValue.AutoSize = CType(resources.GetObject("LabelMessageValue.AutoSize"), Boolean)
        Me.LabelMessageValue.BackColor = System.Drawing.SystemColors.Control
        Me.LabelMessageValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelMessageValue.Dock = CType(resources.GetObject("LabelMessageValue.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelMessageValue.Enabled = CType(resources.GetObject("LabelMessageValue.Enabled"), Boolean)
        Me.LabelMessageValue.Font = CType(resources.GetObject("LabelMessageValue.Font"), System.Drawing.Font)
        Me.LabelMessageValue.Image = CType(resources.GetObject("LabelMessageValue.Image"), System.Drawing.Image)
        Me.LabelMessageValue.ImageAlign = CType(resources.GetObject("LabelMessageValue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelMessageValue.ImageIndex = CType(resources.GetObject("LabelMessageValue.ImageIndex"), Integer)
        Me.LabelMessageValue.ImeMode = CType(resources.GetObject("LabelMessageValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelMessageValue.Location = CType(resources.GetObject("LabelMessageValue.Location"), System.Drawing.Point)
        Me.LabelMessageValue.Name = "LabelMessageValue"
        Me.LabelMessageValue.RightToLeft = CType(resources.GetObject("LabelMessageValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelMessageValue.Size = CType(resources.GetObject("LabelMessageValue.Size"), System.Drawing.Size)
        Me.LabelMessageValue.TabIndex = CType(resources.GetObject("LabelMessageValue.TabIndex"), Integer)
        Me.LabelMessageValue.Text = resources.GetString("LabelMessageValue.Text")
        Me.LabelMessageValue.TextAlign = CType(resources.GetObject("LabelMessageValue.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelMessageValue.Visible = CType(resources.GetObject("LabelMessageValue.Visible"), Boolean)
        '
        'LabelMessage
        '
        Me.LabelMessage.AccessibleDescription = resources.GetString("LabelMessage.AccessibleDescription")
        Me.LabelMessage.AccessibleName = resources.GetString("LabelMessage.AccessibleName")
        Me.LabelMessage.Anchor = CType(resources.GetObject("LabelMessage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelMessage.AutoSize = CType(resources.GetObject("LabelMessage.AutoSize"), Boolean)
        Me.LabelMessage.Dock = CType(resources.GetObject("LabelMessage.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelMessage.Enabled = CType(resources.GetObject("LabelMessage.Enabled"), Boolean)
        Me.LabelMessage.Font = CType(resources.GetObject("LabelMessage.Font"), System.Drawing.Font)
        Me.LabelMessage.Image = CType(resources.GetObject("LabelMessage.Image"), System.Drawing.Image)
        Me.LabelMessage.ImageAlign = CType(resources.GetObject("LabelMessage.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelMessage.ImageIndex = CType(resources.GetObject("LabelMessage.ImageIndex"), Integer)
        Me.LabelMessage.ImeMode = CType(resources.GetObject("LabelMessage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelMessage.Location = CType(resources.GetObject("LabelMessage.Location"), System.Drawing.Point)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.RightToLeft = CType(resources.GetObject("LabelMessage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelMessage.Size = CType(resources.GetObject("LabelMessage.Size"), System.Drawing.Size)
        Me.LabelMessage.TabIndex = CType(resources.GetObject("LabelMessage.TabIndex"), Integer)
        Me.LabelMessage.Text = resources.GetString("LabelMessage.Text")
        Me.LabelMessage.TextAlign = CType(resources.GetObject("LabelMessage.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelMessage.Visible = CType(resources.GetObject("LabelMessage.Visible"), Boolean)
        '
        'LabelUserValue
        '
        Me.LabelUserValue.AccessibleDescription = resources.GetString("LabelUserValue.AccessibleDescription")
        Me.LabelUserValue.AccessibleName = resources.GetString("LabelUserValue.AccessibleName")
        Me.LabelUserValue.Anchor = CType(resources.GetObject("LabelUserValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelUserValue.AutoSize = CType(resources.GetObject("LabelUserValue.AutoSize"), Boolean)
        Me.LabelUserValue.BackColor = System.Drawing.SystemColors.Control
        Me.LabelUserValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelUserValue.Dock = CType(resources.GetObject("LabelUserValue.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelUserValue.Enabled = CType(resources.GetObject("LabelUserValue.Enabled"), Boolean)
        Me.LabelUserValue.Font = CType(resources.GetObject("LabelUserValue.Font"), System.Drawing.Font)
        Me.LabelUserValue.Image = CType(resources.GetObject("LabelUserValue.Image"), System.Drawing.Image)
        Me.LabelUserValue.ImageAlign = CType(resources.GetObject("LabelUserValue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelUserValue.ImageIndex = CType(resources.GetObject("LabelUserValue.ImageIndex"), Integer)
        Me.LabelUserValue.ImeMode = CType(resources.GetObject("LabelUserValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelUserValue.Location = CType(resources.GetObject("LabelUserValue.Location"), System.Drawing.Point)
        Me.LabelUserValue.Name = "LabelUserValue"
        Me.LabelUserValue.RightToLeft = CType(resources.GetObject("LabelUserValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelUserValue.Size = CType(resources.GetObject("LabelUserValue.Size"), System.Drawing.Size)
        Me.LabelUserValue.TabIndex = CType(resources.GetObject("LabelUserValue.TabIndex"), Integer)
        Me.LabelUserValue.Text = resources.GetString("LabelUserValue.Text")
        Me.LabelUserValue.TextAlign = CType(resources.GetObject("LabelUserValue.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelUserValue.Visible = CType(resources.GetObject("LabelUserValue.Visible"), Boolean)
        '
        'LabelUser
        '
        Me.LabelUser.AccessibleDescription = resources.GetString("LabelUser.AccessibleDescription")
        Me.LabelUser.AccessibleName = resources.GetString("LabelUser.AccessibleName")
        Me.LabelUser.Anchor = CType(resources.GetObject("LabelUser.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelUser.AutoSize = CType(resources.GetObject("LabelUser.AutoSize"), Boolean)
        Me.LabelUser.Dock = CType(resources.GetObject("LabelUser.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelUser.Enabled = CType(resources.GetObject("LabelUser.Enabled"), Boolean)
        Me.LabelUser.Font = CType(resources.GetObject("LabelUser.Font"), System.Drawing.Font)
        Me.LabelUser.Image = CType(resources.GetObject("LabelUser.Image"), System.Drawing.Image)
        Me.LabelUser.ImageAlign = CType(resources.GetObject("LabelUser.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelUser.ImageIndex = CType(resources.GetObject("LabelUser.ImageIndex"), Integer)
        Me.LabelUser.ImeMode = CType(resources.GetObject("LabelUser.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelUser.Location = CType(resources.GetObject("LabelUser.Location"), System.Drawing.Point)
        Me.LabelUser.Name = "LabelUser"
        Me.LabelUser.RightToLeft = CType(resources.GetObject("LabelUser.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelUser.Size = CType(resources.GetObject("LabelUser.Size"), System.Drawing.Size)
        Me.LabelUser.TabIndex = CType(resources.GetObject("LabelUser.TabIndex"), Integer)
        Me.LabelUser.Text = resources.GetString("LabelUser.Text")
        Me.LabelUser.TextAlign = CType(resources.GetObject("LabelUser.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelUser.Visible = CType(resources.GetObject("LabelUser.Visible"), Boolean)
        '
        'LabelEventIdValue
        '
        Me.LabelEventIdValue.AccessibleDescription = resources.GetString("LabelEventIdValue.AccessibleDescription")
        Me.LabelEventIdValue.AccessibleName = resources.GetString("LabelEventIdValue.AccessibleName")
        Me.LabelEventIdValue.Anchor = CType(resources.GetObject("LabelEventIdValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelEventIdValue.AutoSize = CType(resources.GetObject("LabelEventIdValue.AutoSize"), Boolean)
        Me.LabelEventIdValue.BackColor = System.Drawing.SystemColors.Control
        Me.LabelEventIdValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelEventIdValue.Dock = CType(resources.GetObject("LabelEventIdValue.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelEventIdValue.Enabled = CType(resources.GetObject("LabelEventIdValue.Enabled"), Boolean)
        Me.LabelEventIdValue.Font = CType(resources.GetObject("LabelEventIdValue.Font"), System.Drawing.Font)
        Me.LabelEventIdValue.Image = CType(resources.GetObject("LabelEventIdValue.Image"), System.Drawing.Image)
        Me.LabelEventIdValue.ImageAlign = CType(resources.GetObject("LabelEventIdValue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelEventIdValue.ImageIndex = CType(resources.GetObject("LabelEventIdValue.ImageIndex"), Integer)
        Me.LabelEventIdValue.ImeMode = CType(resources.GetObject("LabelEventIdValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelEventIdValue.Location = CType(resources.GetObject("LabelEventIdValue.Location"), System.Drawing.Point)
        Me.LabelEventIdValue.Name = "LabelEventIdValue"
        Me.LabelEventIdValue.RightToLeft = CType(resources.GetObject("LabelEventIdValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelEventIdValue.Size = CType(resources.GetObject("LabelEventIdValue.Size"), System.Drawing.Size)
        Me.LabelEventIdValue.TabIndex = CType(resources.GetObject("LabelEventIdValue.TabIndex"), Integer)
        Me.LabelEventIdValue.Text = resources.GetString("LabelEventIdValue.Text")
        Me.LabelEventIdValue.TextAlign = CType(resources.GetObject("LabelEventIdValue.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelEventIdValue.Visible = CType(resources.GetObject("LabelEventIdValue.Visible"), Boolean)
        '
        'LabelEventId
        '
        Me.LabelEventId.AccessibleDescription = resources.GetString("LabelEventId.AccessibleDescription")
        Me.LabelEventId.AccessibleName = resources.GetString("LabelEventId.AccessibleName")
        Me.LabelEventId.Anchor = CType(resources.GetObject("LabelEventId.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelEventId.AutoSize = CType(resources.GetObject("LabelEventId.AutoSize"), Boolean)
        Me.LabelEventId.Dock = CType(resources.GetObject("LabelEventId.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelEventId.Enabled = CType(resources.GetObject("LabelEventId.Enabled"), Boolean)
        Me.LabelEventId.Font = CType(resources.GetObject("LabelEventId.Font"), System.Drawing.Font)
        Me.LabelEventId.Image = CType(resources.GetObject("LabelEventId.Image"), System.Drawing.Image)
        Me.LabelEventId.ImageAlign = CType(resources.GetObject("LabelEventId.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelEventId.ImageIndex = CType(resources.GetObject("LabelEventId.ImageIndex"), Integer)
        Me.LabelEventId.ImeMode = CType(resources.GetObject("LabelEventId.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelEventId.Location = CType(resources.GetObject("LabelEventId.Location"), System.Drawing.Point)
        Me.LabelEventId.Name = "LabelEventId"
        Me.LabelEventId.RightToLeft = CType(resources.GetObject("LabelEventId.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelEventId.Size = CType(resources.GetObject("LabelEventId.Size"), System.Drawing.Size)
        Me.LabelEventId.TabIndex = CType(resources.GetObject("LabelEventId.TabIndex"), Integer)
        Me.LabelEventId.Text = resources.GetString("LabelEventId.Text")
        Me.LabelEventId.TextAlign = CType(resources.GetObject("LabelEventId.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelEventId.Visible = CType(resources.GetObject("LabelEventId.Visible"), Boolean)
        '
        'LabelTypeValue
        '
        Me.LabelTypeValue.AccessibleDescription = resources.GetString("LabelTypeValue.AccessibleDescription")
        Me.LabelTypeValue.AccessibleName = resources.GetString("LabelTypeValue.AccessibleName")
        Me.LabelTypeValue.Anchor = CType(resources.GetObject("LabelTypeValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelTypeValue.AutoSize = CType(resources.GetObject("LabelTypeValue.AutoSize"), Boolean)
        Me.LabelTypeValue.BackColor = System.Drawing.SystemColors.Control
        Me.LabelTypeValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelTypeValue.Dock = CType(resources.GetObject("LabelTypeValue.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelTypeValue.Enabled = CType(resources.GetObject("LabelTypeValue.Enabled"), Boolean)
        Me.LabelTypeValue.Font = CType(resources.GetObject("LabelTypeValue.Font"), System.Drawing.Font)
        Me.LabelTypeValue.Image = CType(resources.GetObject("LabelTypeValue.Image"), System.Drawing.Image)
        Me.LabelTypeValue.ImageAlign = CType(resources.GetObject("LabelTypeValue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelTypeValue.ImageIndex = CType(resources.GetObject("LabelTypeValue.ImageIndex"), Integer)
        Me.LabelTypeValue.ImeMode = CType(resources.GetObject("LabelTypeValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelTypeValue.Location = CType(resources.GetObject("LabelTypeValue.Location"), System.Drawing.Point)
        Me.LabelTypeValue.Name = "LabelTypeValue"
        Me.LabelTypeValue.RightToLeft = CType(resources.GetObject("LabelTypeValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelTypeValue.Size = CType(resources.GetObject("LabelTypeValue.Size"), System.Drawing.Size)
        Me.LabelTypeValue.TabIndex = CType(resources.GetObject("LabelTypeValue.TabIndex"), Integer)
        Me.LabelTypeValue.Text = resources.GetString("LabelTypeValue.Text")
        Me.LabelTypeValue.TextAlign = CType(resources.GetObject("LabelTypeValue.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelTypeValue.Visible = CType(resources.GetObject("LabelTypeValue.Visible"), Boolean)
        '
        'LabelType
        '
        Me.LabelType.AccessibleDescription = resources.GetString("LabelType.AccessibleDescription")
        Me.LabelType.AccessibleName = resources.GetString("LabelType.AccessibleName")
        Me.LabelType.Anchor = CType(resources.GetObject("LabelType.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelType.AutoSize = CType(resources.GetObject("LabelType.AutoSize"), Boolean)
        Me.LabelType.Dock = CType(resources.GetObject("LabelType.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelType.Enabled = CType(resources.GetObject("LabelType.Enabled"), Boolean)
        Me.LabelType.Font = CType(resources.GetObject("LabelType.Font"), System.Drawing.Font)
        Me.LabelType.Image = CType(resources.GetObject("LabelType.Image"), System.Drawing.Image)
        Me.LabelType.ImageAlign = CType(resources.GetObject("LabelType.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelType.ImageIndex = CType(resources.GetObject("LabelType.ImageIndex"), Integer)
        Me.LabelType.ImeMode = CType(resources.GetObject("LabelType.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelType.Location = CType(resources.GetObject("LabelType.Location"), System.Drawing.Point)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.RightToLeft = CType(resources.GetObject("LabelType.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelType.Size = CType(resources.GetObject("LabelType.Size"), System.Drawing.Size)
        Me.LabelType.TabIndex = CType(resources.GetObject("LabelType.TabIndex"), Integer)
        Me.LabelType.Text = resources.GetString("LabelType.Text")
        Me.LabelType.TextAlign = CType(resources.GetObject("LabelType.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelType.Visible = CType(resources.GetObject("LabelType.Visible"), Boolean)
        '
        'LabelCategoryValue
        '
        Me.LabelCategoryValue.AccessibleDescription = resources.GetString("LabelCategoryValue.AccessibleDescription")
        Me.LabelCategoryValue.AccessibleName = resources.GetString("LabelCategoryValue.AccessibleName")
        Me.LabelCategoryValue.Anchor = CType(resources.GetObject("LabelCategoryValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelCategoryValue.AutoSize = CType(resources.GetObject("LabelCategoryValue.AutoSize"), Boolean)
        Me.LabelCategoryValue.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCategoryValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelCategoryValue.Dock = CType(resources.GetObject("LabelCategoryValue.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelCategoryValue.Enabled = CType(resources.GetObject("LabelCategoryValue.Enabled"), Boolean)
        Me.LabelCategoryValue.Font = CType(resources.GetObject("LabelCategoryValue.Font"), System.Drawing.Font)
        Me.LabelCategoryValue.Image = CType(resources.GetObject("LabelCategoryValue.Image"), System.Drawing.Image)
        Me.LabelCategoryValue.ImageAlign = CType(resources.GetObject("LabelCategoryValue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelCategoryValue.ImageIndex = CType(resources.GetObject("LabelCategoryValue.ImageIndex"), Integer)
        Me.LabelCategoryValue.ImeMode = CType(resources.GetObject("LabelCategoryValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelCategoryValue.Location = CType(resources.GetObject("LabelCategoryValue.Location"), System.Drawing.Point)
        Me.LabelCategoryValue.Name = "LabelCategoryValue"
        Me.LabelCategoryValue.RightToLeft = CType(resources.GetObject("LabelCategoryValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelCategoryValue.Size = CType(resources.GetObject("LabelCategoryValue.Size"), System.Drawing.Size)
        Me.LabelCategoryValue.TabIndex = CType(resources.GetObject("LabelCategoryValue.TabIndex"), Integer)
        Me.LabelCategoryValue.Text = resources.GetString("LabelCategoryValue.Text")
        Me.LabelCategoryValue.TextAlign = CType(resources.GetObject("LabelCategoryValue.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelCategoryValue.Visible = CType(resources.GetObject("LabelCategoryValue.Visible"), Boolean)
        '
        'LabelCategory
        '
        Me.LabelCategory.AccessibleDescription = resources.GetString("LabelCategory.AccessibleDescription")
        Me.LabelCategory.AccessibleName = resources.GetString("LabelCategory.AccessibleName")
        Me.LabelCategory.Anchor = CType(resources.GetObject("LabelCategory.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelCategory.AutoSize = CType(resources.GetObject("LabelCategory.AutoSize"), Boolean)
        Me.LabelCategory.Dock = CType(resources.GetObject("LabelCategory.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelCategory.Enabled = CType(resources.GetObject("LabelCategory.Enabled"), Boolean)
        Me.LabelCategory.Font = CType(resources.GetObject("LabelCategory.Font"), System.Drawing.Font)
        Me.LabelCategory.Image = CType(resources.GetObject("LabelCategory.Image"), System.Drawing.Image)
        Me.LabelCategory.ImageAlign = CType(resources.GetObject("LabelCategory.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelCategory.ImageIndex = CType(resources.GetObject("LabelCategory.ImageIndex"), Integer)
        Me.LabelCategory.ImeMode = CType(resources.GetObject("LabelCategory.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelCategory.Location = CType(resources.GetObject("LabelCategory.Location"), System.Drawing.Point)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.RightToLeft = CType(resources.GetObject("LabelCategory.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelCategory.Size = CType(resources.GetObject("LabelCategory.Size"), System.Drawing.Size)
        Me.LabelCategory.TabIndex = CType(resources.GetObject("LabelCategory.TabIndex"), Integer)
        Me.LabelCategory.Text = resources.GetString("LabelCategory.Text")
        Me.LabelCategory.TextAlign = CType(resources.GetObject("LabelCategory.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelCategory.Visible = CType(resources.GetObject("LabelCategory.Visible"), Boolean)
        '
        'LabelSourceValue
        '
        Me.LabelSourceValue.AccessibleDescription = resources.GetString("LabelSourceValue.AccessibleDescription")
        Me.LabelSourceValue.AccessibleName = resources.GetString("LabelSourceValue.AccessibleName")
        Me.LabelSourceValue.Anchor = CType(resources.GetObject("LabelSourceValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelSourceValue.AutoSize = CType(resources.GetObject("LabelSourceValue.AutoSize"), Boolean)
        Me.LabelSourceValue.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSourceValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelSourceValue.Dock = CType(resources.GetObject("LabelSourceValue.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelSourceValue.Enabled = CType(resources.GetObject("LabelSourceValue.Enabled"), Boolean)
        Me.LabelSourceValue.Font = CType(resources.GetObject("LabelSourceValue.Font"), System.Drawing.Font)
        Me.LabelSourceValue.Image = CType(resources.GetObject("LabelSourceValue.Image"), System.Drawing.Image)
        Me.LabelSourceValue.ImageAlign = CType(resources.GetObject("LabelSourceValue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelSourceValue.ImageIndex = CType(resources.GetObject("LabelSourceValue.ImageIndex"), Integer)
        Me.LabelSourceValue.ImeMode = CType(resources.GetObject("LabelSourceValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelSourceValue.Location = CType(resources.GetObject("LabelSourceValue.Location"), System.Drawing.Point)
        Me.LabelSourceValue.Name = "LabelSourceValue"
        Me.LabelSourceValue.RightToLeft = CType(resources.GetObject("LabelSourceValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelSourceValue.Size = CType(resources.GetObject("LabelSourceValue.Size"), System.Drawing.Size)
        Me.LabelSourceValue.TabIndex = CType(resources.GetObject("LabelSourceValue.TabIndex"), Integer)
        Me.LabelSourceValue.Text = resources.GetString("LabelSourceValue.Text")
        Me.LabelSourceValue.TextAlign = CType(resources.GetObject("LabelSourceValue.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelSourceValue.Visible = CType(resources.GetObject("LabelSourceValue.Visible"), Boolean)
        '
        'LabelSource
        '
        Me.LabelSource.AccessibleDescription = resources.GetString("LabelSource.AccessibleDescription")
        Me.LabelSource.AccessibleName = resources.GetString("LabelSource.AccessibleName")
        Me.LabelSource.Anchor = CType(resources.GetObject("LabelSource.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelSource.AutoSize = CType(resources.GetObject("LabelSource.AutoSize"), Boolean)
        Me.LabelSource.Dock = CType(resources.GetObject("LabelSource.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelSource.Enabled = CType(resources.GetObject("LabelSource.Enabled"), Boolean)
        Me.LabelSource.Font = CType(resources.GetObject("LabelSource.Font"), System.Drawing.Font)
        Me.LabelSource.Image = CType(resources.GetObject("LabelSource.Image"), System.Drawing.Image)
        Me.LabelSource.ImageAlign = CType(resources.GetObject("LabelSource.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelSource.ImageIndex = CType(resources.GetObject("LabelSource.ImageIndex"), Integer)
        Me.LabelSource.ImeMode = CType(resources.GetObject("LabelSource.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelSource.Location = CType(resources.GetObject("LabelSource.Location"), System.Drawing.Point)
        Me.LabelSource.Name = "LabelSource"
        Me.LabelSource.RightToLeft = CType(resources.GetObject("LabelSource.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelSource.Size = CType(resources.GetObject("LabelSource.Size"), System.Drawing.Size)
        Me.LabelSource.TabIndex = CType(resources.GetObject("LabelSource.TabIndex"), Integer)
        Me.LabelSource.Text = resources.GetString("LabelSource.Text")
        Me.LabelSource.TextAlign = CType(resources.GetObject("LabelSource.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelSource.Visible = CType(resources.GetObject("LabelSource.Visible"), Boolean)
        '
        'LabelDateTimeValue
        '
        Me.LabelDateTimeValue.AccessibleDescription = resources.GetString("LabelDateTimeValue.AccessibleDescription")
        Me.LabelDateTimeValue.AccessibleName = resources.GetString("LabelDateTimeValue.AccessibleName")
        Me.LabelDateTimeValue.Anchor = CType(resources.GetObject("LabelDateTimeValue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelDateTimeValue.AutoSize = CType(resources.GetObject("LabelDateTimeValue.AutoSize"), Boolean)
        Me.LabelDateTimeValue.BackColor = System.Drawing.SystemColors.Control
        Me.LabelDateTimeValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelDateTimeValue.Dock = CType(resources.GetObject("LabelDateTimeValue.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelDateTimeValue.Enabled = CType(resources.GetObject("LabelDateTimeValue.Enabled"), Boolean)
        Me.LabelDateTimeValue.Font = CType(resources.GetObject("LabelDateTimeValue.Font"), System.Drawing.Font)
        Me.LabelDateTimeValue.Image = CType(resources.GetObject("LabelDateTimeValue.Image"), System.Drawing.Image)
        Me.LabelDateTimeValue.ImageAlign = CType(resources.GetObject("LabelDateTimeValue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelDateTimeValue.ImageIndex = CType(resources.GetObject("LabelDateTimeValue.ImageIndex"), Integer)
        Me.LabelDateTimeValue.ImeMode = CType(resources.GetObject("LabelDateTimeValue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelDateTimeValue.Location = CType(resources.GetObject("LabelDateTimeValue.Location"), System.Drawing.Point)
        Me.LabelDateTimeValue.Name = "LabelDateTimeValue"
        Me.LabelDateTimeValue.RightToLeft = CType(resources.GetObject("LabelDateTimeValue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelDateTimeValue.Size = CType(resources.GetObject("LabelDateTimeValue.Size"), System.Drawing.Size)
        Me.LabelDateTimeValue.TabIndex = CType(resources.GetObject("LabelDateTimeValue.TabIndex"), Integer)
        Me.LabelDateTimeValue.Text = resources.GetString("LabelDateTimeValue.Text")
        Me.LabelDateTimeValue.TextAlign = CType(resources.GetObject("LabelDateTimeValue.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelDateTimeValue.Visible = CType(resources.GetObject("LabelDateTimeValue.Visible"), Boolean)
        '
        'LabelDateTime
        '
        Me.LabelDateTime.AccessibleDescription = resources.GetString("LabelDateTime.AccessibleDescription")
        Me.LabelDateTime.AccessibleName = resources.GetString("LabelDateTime.AccessibleName")
        Me.LabelDateTime.Anchor = CType(resources.GetObject("LabelDateTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelDateTime.AutoSize = CType(resources.GetObject("LabelDateTime.AutoSize"), Boolean)
        Me.LabelDateTime.Dock = CType(resources.GetObject("LabelDateTime.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelDateTime.Enabled = CType(resources.GetObject("LabelDateTime.Enabled"), Boolean)
        Me.LabelDateTime.Font = CType(resources.GetObject("LabelDateTime.Font"), System.Drawing.Font)
        Me.LabelDateTime.Image = CType(resources.GetObject("LabelDateTime.Image"), System.Drawing.Image)
        Me.LabelDateTime.ImageAlign = CType(resources.GetObject("LabelDateTime.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelDateTime.ImageIndex = CType(resources.GetObject("LabelDateTime.ImageIndex"), Integer)
        Me.LabelDateTime.ImeMode = CType(resources.GetObject("LabelDateTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelDateTime.Location = CType(resources.GetObject("LabelDateTime.Location"), System.Drawing.Point)
        Me.LabelDateTime.Name = "LabelDateTime"
        Me.LabelDateTime.RightToLeft = CType(resources.GetObject("LabelDateTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelDateTime.Size = CType(resources.GetObject("LabelDateTime.Size"), System.Drawing.Size)
        Me.LabelDateTime.TabIndex = CType(resources.GetObject("LabelDateTime.TabIndex"), Integer)
        Me.LabelDateTime.Text = resources.GetString("LabelDateTime.Text")
        Me.LabelDateTime.TextAlign = CType(resources.GetObject("LabelDateTime.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelDateTime.Visible = CType(resources.GetObject("LabelDateTime.Visible"), Boolean)
        '
        'LabelEventLogDetailHeader
        '
        Me.LabelEventLogDetailHeader.AccessibleDescription = resources.GetString("LabelEventLogDetailHeader.AccessibleDescription")
        Me.LabelEventLogDetailHeader.AccessibleName = resources.GetString("LabelEventLogDetailHeader.AccessibleName")
        Me.LabelEventLogDetailHeader.Anchor = CType(resources.GetObject("LabelEventLogDetailHeader.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LabelEventLogDetailHeader.AutoSize = CType(resources.GetObject("LabelEventLogDetailHeader.AutoSize"), Boolean)
        Me.LabelEventLogDetailHeader.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelEventLogDetailHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelEventLogDetailHeader.Dock = CType(resources.GetObject("LabelEventLogDetailHeader.Dock"), System.Windows.Forms.DockStyle)
        Me.LabelEventLogDetailHeader.Enabled = CType(resources.GetObject("LabelEventLogDetailHeader.Enabled"), Boolean)
        Me.LabelEventLogDetailHeader.Font = CType(resources.GetObject("LabelEventLogDetailHeader.Font"), System.Drawing.Font)
        Me.LabelEventLogDetailHeader.ForeColor = System.Drawing.Color.Black
        Me.LabelEventLogDetailHeader.Image = CType(resources.GetObject("LabelEventLogDetailHeader.Image"), System.Drawing.Image)
        Me.LabelEventLogDetailHeader.ImageAlign = CType(resources.GetObject("LabelEventLogDetailHeader.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LabelEventLogDetailHeader.ImageIndex = CType(resources.GetObject("LabelEventLogDetailHeader.ImageIndex"), Integer)
        Me.LabelEventLogDetailHeader.ImeMode = CType(resources.GetObject("LabelEventLogDetailHeader.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LabelEventLogDetailHeader.Location = CType(resources.GetObject("LabelEventLogDetailHeader.Location"), System.Drawing.Point)
        Me.LabelEventLogDetailHeader.Name = "LabelEventLogDetailHeader"
        Me.LabelEventLogDetailHeader.RightToLeft = CType(resources.GetObject("LabelEventLogDetailHeader.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LabelEventLogDetailHeader.Size = CType(resources.GetObject("LabelEventLogDetailHeader.Size"), System.Drawing.Size)
        Me.LabelEventLogDetailHeader.TabIndex = CType(resources.GetObject("LabelEventLogDetailHeader.TabIndex"), Integer)
        Me.LabelEventLogDetailHeader.Text = resources.GetString("LabelEventLogDetailHeader.Text")
        Me.LabelEventLogDetailHeader.TextAlign = CType(resources.GetObject("LabelEventLogDetailHeader.TextAlign"), System.Drawing.ContentAlignment)
        Me.LabelEventLogDetailHeader.Visible = CType(resources.GetObject("LabelEventLogDetailHeader.Visible"), Boolean)
        '
        'FormEventLogDetails
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelEventLogDetailsMain)
        Me.Controls.Add(Me.PictureBoxEventLogDetails)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FormEventLogDetails"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.PanelEventLogDetailsMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
