Partial Public Class FormServiceSetupStatus

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim _intPorgressMax As Integer = 10
    Dim _intPorgressMin As Integer = 0
    Dim _intPorgressValue As Integer = 0

    ''' <summary>
    ''' Each setter also pushes the value to the progress bar right away.
    ''' </summary>
    Public Property ProgressMax() As Integer
        Get
            Return Me._intPorgressMax
        End Get
        Set(ByVal Value As Integer)
            Me._intPorgressMax = Value
            Me.ProgressBarSetupStatus.Maximum = Me._intPorgressMax
        End Set
    End Property
    Public Property ProgressMin() As Integer
        Get
            Return Me._intPorgressMin
        End Get
        Set(ByVal Value As Integer)
            Me._intPorgressMin = Value
            Me.ProgressBarSetupStatus.Minimum = Me._intPorgressMin
        End Set
    End Property
    Public Property ProgressValue() As Integer
        Get
            Return Me._intPorgressValue
        End Get
        Set(ByVal Value As Integer)
            Me._intPorgressValue = Value
            Me.ProgressBarSetupStatus.Maximum = Me._intPorgressMax
            Me.ProgressBarSetupStatus.Minimum = Me._intPorgressMin
            ' More steps than planned (several processes ended) keep the bar full.
            Me.ProgressBarSetupStatus.Value = Math.Min(Me._intPorgressValue, Me._intPorgressMax)
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Now is formatted in the current culture. Refresh repaints at once, because the installer
    ''' keeps this thread busy and the form gets no message loop to paint itself.
    ''' </summary>
    Public Sub AddStatusText(ByVal _strText)
        Me.ListBoxStatusDescr.Items.Add(Now & " " & _strText)
        Me.Refresh()
    End Sub

End Class
