Namespace Infrastructure.Interface.Constants
    ''' <summary>
    ''' The event topic names shared by all modules. Each module's own EventTopicNames inherits this class.
    ''' </summary>
    Public Class EventTopicNames

    End Class
End Namespace
