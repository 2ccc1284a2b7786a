' Packages BFPCReadonly records for data contract serialization as a current array plus a deleted
' array, alongside a Disconnected flag, service message strings and the session Guid. The class
' links none of these members and validates nothing; each getter returns the stored reference
' itself, so edits to a returned array's elements are edits to the entity. Extension data keeps
' unknown incoming members across a round trip.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' Contract name and namespace are fixed here; both ends must agree on them, regardless of what
    ''' the class is called.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="BFPCReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class BFPCReadOnlyDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Kept apart from BFPCReadonlyListField; nothing in the class stops an item from being in
        ''' both arrays, and either one may be Nothing.
        ''' </summary>
        Private BFPCReadonlyDeletedListField() As BFPCReadonly

        Private BFPCReadonlyListField() As BFPCReadonly

        ''' <summary>
        ''' A Boolean defaults to False and is always serialized, so a receiver cannot tell an
        ''' explicit False from a flag nobody set.
        ''' </summary>
        Private DisconnectedField As Boolean

        Private ServiceMessagesField() As String

        ''' <summary>
        ''' Guid is a value type, so this is never Nothing and is written on every serialization
        ''' even when no caller assigned it.
        ''' </summary>
        Private SessionIDField As System.Guid


#End Region

#Region " Private Members "

#End Region

#Region " Protected Members "

#End Region

#Region " Public Members "
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal Value As ExtensionDataObject)
                Me.extensionDataField = Value
            End Set
        End Property

        <DataMember()> Public Property BFPCReadonlyDeletedList() As BFPCReadonly()
            Get
                Return Me.BFPCReadonlyDeletedListField
            End Get
            Set(ByVal value As BFPCReadonly())
                Me.BFPCReadonlyDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property BFPCReadonlyList() As BFPCReadonly()
            Get
                Return Me.BFPCReadonlyListField
            End Get
            Set(ByVal value As BFPCReadonly())
                Me.BFPCReadonlyListField = value
            End Set
        End Property

        <DataMember()> Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <DataMember()> Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(ByVal value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        <DataMember()> Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property

#End Region


#Region " Constructor/Destroctor "
        ''' <summary>
        ''' Not invoked during deserialization, so fields stay at their defaults (Nothing arrays,
        ''' False, Guid.Empty) unless the message supplies them.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
