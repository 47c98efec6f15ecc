Namespace ASP
    ' The portal's application class, which the host creates for /global.asax.
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
