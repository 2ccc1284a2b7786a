' Stand-in for the shell's Composite UI Application Block (work items, services, module start):
' only the members that the module and its host call.
Imports System.Collections.Generic
Imports System.Reflection

Namespace Microsoft.Practices.CompositeUI

    ''' <summary>
    ''' A work item with its items and services. A work item made with New is a root work item.
    ''' </summary>
    Public Class WorkItem
        Private ReadOnly _items As New ItemCollection()
        Private ReadOnly _services As ServiceCollection

        Public Sub New()
            _services = New ServiceCollection(Me)
        End Sub

        Public ReadOnly Property Items() As ItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property Services() As ServiceCollection
            Get
                Return _services
            End Get
        End Property

        ''' <summary>
        ''' The root work item is its own root.
        ''' </summary>
        Public ReadOnly Property RootWorkItem() As WorkItem
            Get
                Return Me
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Objects kept on a work item by id. Adding under an id that is in use replaces its object.
    ''' </summary>
    Public Class ItemCollection
        Private ReadOnly _items As New Dictionary(Of String, Object)()

        Public Sub Add(ByVal item As Object, ByVal id As String)
            _items(id) = item
        End Sub

        Public Function Contains(ByVal id As String) As Boolean
            Return _items.ContainsKey(id)
        End Function

        ''' <summary>
        ''' Returns Nothing when no object has this id.
        ''' </summary>
        Public Function [Get](ByVal id As String) As Object
            Dim item As Object = Nothing
            _items.TryGetValue(id, item)
            Return item
        End Function
    End Class

    ''' <summary>
    ''' Services registered on a work item, each under the type it is asked for by.
    ''' </summary>
    Public Class ServiceCollection
        Private ReadOnly _workItem As WorkItem
        Private ReadOnly _services As New Dictionary(Of Type, Object)()

        Public Sub New(ByVal workItem As WorkItem)
            _workItem = workItem
        End Sub

        Public Sub Add(Of TService)(ByVal service As TService)
            _services(GetType(TService)) = service
        End Sub

        ''' <summary>
        ''' Builds TService, sets its properties marked ServiceDependency and registers it under
        ''' TRegisterAs.
        ''' </summary>
        Public Function AddNew(Of TService As New, TRegisterAs)() As TService
            Dim service As New TService()
            For Each prop As PropertyInfo In GetType(TService).GetProperties()
                If prop.IsDefined(GetType(ServiceDependencyAttribute), True) Then
                    If prop.PropertyType Is GetType(WorkItem) Then
                        prop.SetValue(service, _workItem, Nothing)
                    Else
                        prop.SetValue(service, [Get](prop.PropertyType, True), Nothing)
                    End If
                End If
            Next
            _services(GetType(TRegisterAs)) = service
            Return service
        End Function

        ''' <summary>
        ''' Returns the service registered under T; when there is none, throws if ensureExists is
        ''' True and returns Nothing otherwise.
        ''' </summary>
        Public Function [Get](Of T)(ByVal ensureExists As Boolean) As T
            Return DirectCast([Get](GetType(T), ensureExists), T)
        End Function

        Private Function [Get](ByVal serviceType As Type, ByVal ensureExists As Boolean) As Object
            Dim service As Object = Nothing
            If Not _services.TryGetValue(serviceType, service) AndAlso ensureExists Then
                Throw New InvalidOperationException("No service of type " & serviceType.FullName & " is registered.")
            End If
            Return service
        End Function
    End Class

    ''' <summary>
    ''' The base class of a module's initializer: the shell calls AddServices, then Load.
    ''' </summary>
    Public MustInherit Class ModuleInit
        Public Overridable Sub AddServices()
        End Sub

        Public Overridable Sub Load()
        End Sub
    End Class

    ''' <summary>
    ''' Marks a property or constructor parameter that the work item fills when it builds the object.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Parameter)>
    Public NotInheritable Class ServiceDependencyAttribute
        Inherits Attribute
    End Class

End Namespace

Namespace Microsoft.Practices.CompositeUI.Services

    ''' <summary>
    ''' The shell's sign-in: Authenticate logs the user in and puts the new session on the root
    ''' work item.
    ''' </summary>
    Public Interface IAuthenticationService
        Sub Authenticate()
    End Interface

End Namespace

Namespace Microsoft.Practices.ObjectBuilder

    ''' <summary>
    ''' Marks the constructor that the builder uses.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Constructor)>
    Public NotInheritable Class InjectionConstructorAttribute
        Inherits Attribute
    End Class

End Namespace
