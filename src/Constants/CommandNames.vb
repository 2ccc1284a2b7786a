' Exposes the inherited command name constants under the global Constants namespace.
Imports TALMEBEX
Imports TALMEBEX.Infrastructure.Interface.Constants

Namespace Global.Constants
    Public Class CommandNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.CommandNames

    End Class
End Namespace
