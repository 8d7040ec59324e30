''' <summary>
''' RunInstaller(True) lets InstallUtil find this class; it registers service pcGuardIT under
''' LocalSystem, starting automatically after winmgmt.
''' </summary>
<System.ComponentModel.RunInstaller(True)> Public Class ProjectInstallerPcGuardIT
    Inherits System.Configuration.Install.Installer

    Friend WithEvents ServiceInstallerPcGuardIT As System.ServiceProcess.ServiceInstaller
    Friend WithEvents ServiceProcessInstallerPcGuardIT As System.ServiceProcess.ServiceProcessInstaller

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Installer overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' InitializeComponent never creates components, so it is still Nothing here.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ServiceProcessInstallerPcGuardIT = New System.ServiceProcess.ServiceProcessInstaller
        Me.ServiceInstallerPcGuardIT = New System.ServiceProcess.ServiceInstaller
        '
        'ServiceProcessInstallerPcGuardIT
        '
        Me.ServiceProcessInstallerPcGuardIT.Account = System.ServiceProcess.ServiceAccount.LocalSystem
        Me.ServiceProcessInstallerPcGuardIT.Password = Nothing
        Me.ServiceProcessInstallerPcGuardIT.Username = Nothing
        '
        'ServiceInstallerPcGuardIT
        '
        Me.ServiceInstallerPcGuardIT.DisplayName = "pcGuardIT"
        Me.ServiceInstallerPcGuardIT.ServiceName = "pcGuardIT"
        Me.ServiceInstallerPcGuardIT.ServicesDependedOn = New String() {"winmgmt"}
        Me.ServiceInstallerPcGuardIT.StartType = System.ServiceProcess.ServiceStartMode.Automatic
        '
        'ProjectInstaller
        '
        Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.ServiceProcessInstallerPcGuardIT, Me.ServiceInstallerPcGuardIT})

    End Sub

End Class
