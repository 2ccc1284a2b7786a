' Exposes the inherited event topic name constants under the global Constants namespace.
Imports TALMEBEX
Imports TALMEBEX.Infrastructure.Interface.Constants
Namespace Global.Constants

    Public Class EventTopicNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.EventTopicNames

    End Class
End Namespace
