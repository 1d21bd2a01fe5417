Namespace ASP
    ' The application class that the page's designer names; the site needs nothing of its own at application level.
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
