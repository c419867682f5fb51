Namespace ASP

    ' The application class. Mono cannot compile a Global.asax that names it, so the class stands alone.
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class

End Namespace
