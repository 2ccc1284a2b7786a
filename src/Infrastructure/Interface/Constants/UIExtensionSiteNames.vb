Namespace Infrastructure.Interface.Constants
    ''' <summary>
    ''' The UI extension site names shared by all modules. Each module's own UIExtensionSiteNames inherits this class.
    ''' </summary>
    Public Class UIExtensionSiteNames

    End Class
End Namespace
