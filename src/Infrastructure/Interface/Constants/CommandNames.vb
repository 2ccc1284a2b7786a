Namespace Infrastructure.Interface.Constants
    ''' <summary>
    ''' The command names shared by all modules. Each module's own CommandNames inherits this class.
    ''' </summary>
    Public Class CommandNames

    End Class
End Namespace
