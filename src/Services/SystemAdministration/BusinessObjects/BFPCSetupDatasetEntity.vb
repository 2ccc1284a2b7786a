' Carries BFPeerCounselor records between service and client through data contract serialization:
' the current array and a deleted array, plus a Disconnected flag, service messages and the
' session Guid. Properties are bare field accessors with no checks, so whatever reference is set
' is what gets serialized. Unknown members from a newer contract are held in the extension data
' and re-emitted on the way back out.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' The contract name and namespace declared here are what the wire format uses, so they must
    ''' stay identical on both ends.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="BFPCSetupDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class BFPCSetupDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Separate from BFPeerCounselorListField; the entity does not enforce that a counselor
        ''' sits in only one of the two arrays.
        ''' </summary>
        Private BFPeerCounselorDeletedListField() As BFPeerCounselor

        Private BFPeerCounselorListField() As BFPeerCounselor

        Private DisconnectedField As Boolean

        Private ServiceMessagesField() As String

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

        <DataMember()> Public Property BFPeerCounselorDeletedList() As BFPeerCounselor()
            Get
                Return Me.BFPeerCounselorDeletedListField
            End Get
            Set(ByVal value As BFPeerCounselor())
                Me.BFPeerCounselorDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property BFPeerCounselorList() As BFPeerCounselor()
            Get
                Return Me.BFPeerCounselorListField
            End Get
            Set(ByVal value As BFPeerCounselor())
                Me.BFPeerCounselorListField = value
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

        ''' <summary>
        ''' The getter hands back the same String array it stores, not a copy, so appending a
        ''' message means assigning a new array.
        ''' </summary>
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
        ''' Deserialization skips this constructor, so logic placed here would never run for
        ''' entities arriving over the wire.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
