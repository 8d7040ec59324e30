Public Class FormProgressBar

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Application.EnableVisualStyles()
        ' Runs after InitializeComponent, so the form's controls already exist.
        Call gallelin.pcGuardITCommon.ClassCommon.SUB_XPStyleControls(Me, 0)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
