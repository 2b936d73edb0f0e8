Option Strict Off
Option Explicit On

Namespace ASP

    ''' <summary>This is the application class for ~/global.asax.</summary>
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
