Partial Public Class FormServiceSetupStatus
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ProgressBarSetupStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents ListBoxStatusDescr As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ProgressBarSetupStatus = New System.Windows.Forms.ProgressBar()
        Me.ListBoxStatusDescr = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'ProgressBarSetupStatus
        '
        Me.ProgressBarSetupStatus.Location = New System.Drawing.Point(8, 8)
        Me.ProgressBarSetupStatus.Name = "ProgressBarSetupStatus"
        Me.ProgressBarSetupStatus.Size = New System.Drawing.Size(448, 16)
        Me.ProgressBarSetupStatus.TabIndex = 0
        '
        'ListBoxStatusDescr
        '
        Me.ListBoxStatusDescr.Location = New System.Drawing.Point(8, 32)
        Me.ListBoxStatusDescr.Name = "ListBoxStatusDescr"
        Me.ListBoxStatusDescr.Size = New System.Drawing.Size(448, 82)
        Me.ListBoxStatusDescr.TabIndex = 2
        '
        'FormServiceSetupStatus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(466, 128)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListBoxStatusDescr)
        Me.Controls.Add(Me.ProgressBarSetupStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FormServiceSetupStatus"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Status"
        Me.ResumeLayout(False)

    End Sub

End Class
