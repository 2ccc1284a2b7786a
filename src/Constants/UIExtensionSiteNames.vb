' Exposes the inherited UI extension site name constants under the global Constants namespace.
Imports TALMEBEX
Imports TALMEBEX.Infrastructure.Interface.Constants

Namespace Global.Constants
    Public Class UIExtensionSiteNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.UIExtensionSiteNames

    End Class
End Namespace
