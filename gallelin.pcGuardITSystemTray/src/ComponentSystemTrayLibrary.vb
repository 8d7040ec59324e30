Imports System.ComponentModel
Imports System.Configuration.Configuration
Imports System.Configuration.ConfigurationSettings
Public Class ComponentSystemTrayLibrary
    Inherits Component


    Public Sub New(ByVal Container As IContainer)
        ' Builds the tray icon and window first, so the container adds a fully initialized
        ' component.
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only explicit disposal releases the icon and window; the finalizer path skips them.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As IContainer

    ''' <summary>
    ''' Visible from construction onward, since InitializeComponent sets it.
    ''' </summary>
    Friend WithEvents NotifyIconServiceStatus As System.Windows.Forms.NotifyIcon
    Friend WithEvents NotificationWindowSystemTray As VbPowerPack.NotificationWindow

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComponentSystemTrayLibrary))
        Me.NotifyIconServiceStatus = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotificationWindowSystemTray = New VbPowerPack.NotificationWindow(Me.components)
        '
        'NotifyIconServiceStatus
        '
        Me.NotifyIconServiceStatus.Icon = CType(resources.GetObject("NotifyIconServiceStatus.Icon"), System.Drawing.Icon)
        Me.NotifyIconServiceStatus.Text = "pgGuardIT"
        Me.NotifyIconServiceStatus.Visible = True
        '
        'NotificationWindowSystemTray
        '
        Me.NotificationWindowSystemTray.BottomImage = CType(resources.GetObject("NotificationWindowSystemTray.BottomImage"), System.Drawing.Image)
        Me.NotificationWindowSystemTray.CloseButton = True
        Me.NotificationWindowSystemTray.CornerImage = CType(resources.GetObject("NotificationWindowSystemTray.CornerImage"), System.Drawing.Image)
        Me.NotificationWindowSystemTray.DefaultText = Nothing
        Me.NotificationWindowSystemTray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotificationWindowSystemTray.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NotificationWindowSystemTray.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NotificationWindowSystemTray.ShowStyle = VbPowerPack.NotificationShowStyle.InOut

    End Sub

End Class
