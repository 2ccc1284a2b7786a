Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.ObjectBuilder
Imports System.Windows.Forms

Namespace SystemAdminCSProxyService

    Public Class ModuleInitializer
        Inherits ModuleInit

        Private _rootWorkItem As WorkItem

        <InjectionConstructor()> _
        Public Sub New(<ServiceDependency()> ByVal rootWorkItem As WorkItem)
            _rootWorkItem = rootWorkItem
        End Sub

        Public Overrides Sub Load()
            MyBase.Load()
        End Sub
        ''' <summary>
        ''' AddNew builds the service at once and keys it by the interface type, so other modules
        ''' must ask for ISystemAdminClinicService, not SystemAdminClinicService.
        ''' </summary>
        Public Overrides Sub AddServices()
            ' These services are registered on the Root Work Item so they can be accessed globally
            _rootWorkItem.Services.AddNew(Of SystemAdminClinicService, ISystemAdminClinicService)()
            ' If your modules do not register for the same services, this is not necessary
            MyBase.AddServices()
        End Sub


    End Class

End Namespace
