Partial Public Class UserControlClientOptions
    Inherits gallelin.UserControlLibrary.UserControlTemplate
End Class
