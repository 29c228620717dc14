Namespace ASP
    ''' <summary>
    ''' The site's application class (global.asax).
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
