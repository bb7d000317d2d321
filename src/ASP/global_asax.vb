Imports System.Web

Namespace ASP

    ''' <summary>The application class, registered for /global.asax by bin/global.asax.compiled.</summary>
    Public Class global_asax
        Inherits HttpApplication
    End Class

End Namespace
