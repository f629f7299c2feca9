Namespace ASP
    ''' <summary>
    ''' Application class that declares no members or event handlers.
    ''' </summary>
    Public Class global_asax
        Inherits HttpApplication
    End Class
End Namespace
