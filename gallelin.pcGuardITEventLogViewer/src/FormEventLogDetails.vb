''' <summary>
''' Its constructor does nothing except call InitializeComponent, with no further setup.
''' </summary>
Public Class FormEventLogDetails

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
