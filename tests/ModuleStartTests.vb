Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.SystemAdminCSProxyService
Imports Xunit

''' <summary>
''' With Connected True, the module registers SystemAdminClinicService talking to Server. A second
''' root with Connected False gets a service that reads from LocalServer instead.
''' </summary>
Public Class ModuleStartTests
    Inherits ModuleTest

    Public Sub New(ByVal servers As Servers)
        MyBase.New(servers)
    End Sub

    <Fact>
    Public Sub RegistersTheServiceWhoseEndpointFollowsConnected()
        ' Each endpoint holds a row with a different Name, so the returned Name shows which
        ' endpoint answered.
        Servers.Server.Put(New HotCardReasonDatasetEntity With {.HotCardReasonReadOnlyList = {New HotCardReasonReadOnly With {.Name = "server"}}})
        Servers.LocalServer.Put(New HotCardReasonDatasetEntity With {.HotCardReasonReadOnlyList = {New HotCardReasonReadOnly With {.Name = "local"}}})

        Assert.IsType(Of SystemAdminClinicService)(Service)
        Assert.Equal("server", Service.GetHotCardReasons().HotCardReasonReadOnlyList(0).Name)
        Dim localService As ISystemAdminClinicService = LoadModule(NewRootWorkItem(False))
        Assert.Equal("local", localService.GetHotCardReasons().HotCardReasonReadOnlyList(0).Name)
    End Sub
End Class
