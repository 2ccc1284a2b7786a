Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports Stubs
Imports TALMEBEX.SystemAdminCSProxyService

''' <summary>
''' Loads the module as the shell does, with no server at the endpoint, and makes one call: the
''' connectivity dialog shows, and the test answers it.
''' </summary>
Module Program

    Sub Main()
        Dim rootWorkItem As New WorkItem()
        rootWorkItem.Items.Add(True, "Connected")
        Dim signIn As New SignInService(rootWorkItem)
        rootWorkItem.Services.Add(Of IAuthenticationService)(signIn)
        signIn.Authenticate()
        Dim moduleInitializer As New ModuleInitializer(rootWorkItem)
        moduleInitializer.AddServices()
        moduleInitializer.Load()
        rootWorkItem.Services.Get(Of ISystemAdminClinicService)(True).GetHotCardReasons()
        Console.WriteLine("The call returned.")
    End Sub

End Module
