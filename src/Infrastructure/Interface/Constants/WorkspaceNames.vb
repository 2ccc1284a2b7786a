Namespace Infrastructure.Interface.Constants
    ''' <summary>
    ''' The workspace names shared by all modules. Each module's own WorkspaceNames inherits this class.
    ''' </summary>
    Public Class WorkspaceNames

    End Class
End Namespace
