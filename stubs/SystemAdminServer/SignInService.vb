' Stand-in for the shell's sign-in: no user is asked, a session is opened on the server stand-in.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services

Namespace Stubs

    ''' <summary>
    ''' Authenticate opens a session on the server stand-in and puts it into the root work item's
    ''' "SessionID" item, where the module reads it.
    ''' </summary>
    Public Class SignInService
        Implements IAuthenticationService

        Private ReadOnly _rootWorkItem As WorkItem

        Public Sub New(ByVal rootWorkItem As WorkItem)
            _rootWorkItem = rootWorkItem
        End Sub

        Public Sub Authenticate() Implements IAuthenticationService.Authenticate
            _rootWorkItem.Items.Add(SystemAdminServer.OpenSession(), "SessionID")
        End Sub
    End Class

End Namespace
