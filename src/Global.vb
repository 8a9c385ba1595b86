Namespace ASP

    ''' <summary>
    ''' The site's application class, which ucContacto's ApplicationInstance names. There is no
    ''' Global.asax file: Mono gives its own generated class this same name.
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class

End Namespace
