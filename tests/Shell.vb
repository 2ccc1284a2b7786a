Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports Stubs
Imports TALMEBEX.SystemAdminCSProxyService
Imports Xunit

''' <summary>
''' The server stand-in at both endpoints of App.config, started once for all tests.
''' </summary>
Public Class Servers
    Implements IDisposable

    ''' <summary>
    ''' Endpoint names from the client configuration. ModuleStartTests shows Server answering when
    ''' Connected is True and LocalServer when it is False.
    ''' </summary>
    Public ReadOnly Server As New SystemAdminServer("SystemAdminClinicServicesServiceEndPoint")
    Public ReadOnly LocalServer As New SystemAdminServer("SystemAdminClinicServicesServiceLocalEndPoint")

    ''' <summary>
    ''' xUnit builds this fixture once for the Module collection and disposes it after the last
    ''' test. A test that stops Server must start it again.
    ''' </summary>
    Public Sub New()
        Server.Start()
        LocalServer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Stop()
        LocalServer.Stop()
    End Sub
End Class

''' <summary>
''' Tests in one collection do not run in parallel, which the shared servers and the tests that stop
''' and start them rely on.
''' </summary>
<CollectionDefinition("Module")>
Public Class ModuleCollection
    Implements ICollectionFixture(Of Servers)
End Class

''' <summary>
''' Each test gets a new root work item, signed in, with the module loaded as the example loads it.
''' </summary>
<Collection("Module")>
Public MustInherit Class ModuleTest
    Protected ReadOnly Servers As Servers
    Protected ReadOnly RootWorkItem As WorkItem
    Protected ReadOnly Service As ISystemAdminClinicService

    ''' <summary>
    ''' Sign-in comes before the module loads, in the same order CancelHost's Main uses.
    ''' </summary>
    Protected Sub New(ByVal servers As Servers)
        Me.Servers = servers
        RootWorkItem = NewRootWorkItem(True)
        Service = LoadModule(RootWorkItem)
    End Sub

    Protected Shared Function NewRootWorkItem(ByVal connected As Boolean) As WorkItem
        Dim root As New WorkItem()
        root.Items.Add(connected, "Connected")
        Dim signIn As New SignInService(root)
        root.Services.Add(Of IAuthenticationService)(signIn)
        signIn.Authenticate()
        Return root
    End Function

    Protected Shared Function LoadModule(ByVal root As WorkItem) As ISystemAdminClinicService
        Dim moduleInitializer As New ModuleInitializer(root)
        moduleInitializer.AddServices()
        moduleInitializer.Load()
        ' Passing True makes Get throw when no ISystemAdminClinicService was registered, instead
        ' of returning Nothing.
        Return root.Services.Get(Of ISystemAdminClinicService)(True)
    End Function
End Class
