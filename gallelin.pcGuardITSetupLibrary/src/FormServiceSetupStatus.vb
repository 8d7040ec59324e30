' Status window that keeps a minimum, maximum and current step in fields mirrored onto a progress
' bar, and appends time-stamped lines to a list box; each setter and AddStatusText calls Refresh
' so the change paints at once.
Partial Public Class FormServiceSetupStatus

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' These defaults hold until a caller sets the properties.
    ''' </summary>
    Dim _intProgressMax As Integer = 10
    Dim _intProgressMin As Integer = 0
    Dim _intProgressValue As Integer = 0

    Public Property ProgressMax() As Integer
        Get
            Return Me._intProgressMax
        End Get
        Set(ByVal Value As Integer)
            Me._intProgressMax = Value
            Me.ProgressBarSetupStatus.Maximum = Me._intProgressMax
        End Set
    End Property
    Public Property ProgressMin() As Integer
        Get
            Return Me._intProgressMin
        End Get
        Set(ByVal Value As Integer)
            Me._intProgressMin = Value
            Me.ProgressBarSetupStatus.Minimum = Me._intProgressMin
        End Set
    End Property
    Public Property ProgressValue() As Integer
        Get
            Return Me._intProgressValue
        End Get
        Set(ByVal Value As Integer)
            Me._intProgressValue = Value
            ' Range is reapplied before Value, because ProgressBar rejects a Value outside
            ' Minimum..Maximum; values below ProgressMin are not clamped.
            Me.ProgressBarSetupStatus.Maximum = Me._intProgressMax
            Me.ProgressBarSetupStatus.Minimum = Me._intProgressMin
            ' More steps than planned (several processes ended) keep the bar full.
            Me.ProgressBarSetupStatus.Value = Math.Min(Me._intProgressValue, Me._intProgressMax)
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' The untyped parameter is an Object, joined as text by the &amp; operator.
    ''' </summary>
    Public Sub AddStatusText(ByVal _strText)
        Me.ListBoxStatusDescr.Items.Add(Now & " " & _strText)
        Me.Refresh()
    End Sub

End Class
