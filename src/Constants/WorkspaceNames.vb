' Exposes the inherited workspace name constants under the global Constants namespace.
Imports TALMEBEX
Imports TALMEBEX.Infrastructure.Interface.Constants

Namespace Global.Constants
Public Class WorkspaceNames
    Inherits TALMEBEX.Infrastructure.Interface.Constants.WorkspaceNames

End Class
End Namespace
