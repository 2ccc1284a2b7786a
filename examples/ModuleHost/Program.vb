Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports Stubs
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.SystemAdminCSProxyService

''' <summary>
''' Does the shell's part and no more: starts the server stand-in at the endpoints of App.config,
''' signs in, loads the module, and saves and reads back the interview starters through
''' ISystemAdminClinicService.
''' </summary>
Module Program

    Sub Main()
        Dim server As New SystemAdminServer("SystemAdminClinicServicesServiceEndPoint")
        Dim localServer As New SystemAdminServer("SystemAdminClinicServicesServiceLocalEndPoint")
        server.Start()
        localServer.Start()

        Dim rootWorkItem As New WorkItem()
        rootWorkItem.Items.Add(True, "Connected")
        Dim signIn As New SignInService(rootWorkItem)
        rootWorkItem.Services.Add(Of IAuthenticationService)(signIn)
        signIn.Authenticate()

        Dim moduleInitializer As New ModuleInitializer(rootWorkItem)
        moduleInitializer.AddServices()
        moduleInitializer.Load()

        Dim service As ISystemAdminClinicService = rootWorkItem.Services.Get(Of ISystemAdminClinicService)(True)
        Dim starters As New InterviewStartersDatasetEntity With {
            .InterviewStarterList = {New InterviewStarter With {.ID = Guid.NewGuid(), .SectionCd = "HLTH", .StarterText = "How have you been feeling?"}}}
        service.SaveInterviewStarters(starters)
        For Each starter As InterviewStarter In service.GetInterviewStarters().InterviewStarterList
            Console.WriteLine("{0}: {1}", starter.SectionCd, starter.StarterText)
        Next

        server.Stop()
        localServer.Stop()
    End Sub

End Module
