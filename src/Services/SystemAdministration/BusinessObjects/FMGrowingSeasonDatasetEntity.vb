' Sends FMGrowingSeason records and CountyReadOnly records in one data contract message, each set
' as a current array plus a deleted array, together with a Disconnected flag, service messages and
' the session Guid. The two record sets are not linked in code; each property only passes its
' field through. Implementing IExtensibleDataObject keeps members unknown to this contract across
' a deserialize-then-serialize trip.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' The wire format uses this Name and Namespace, so the class can be renamed but these values
    ''' must stay in step with the other side.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="FMGrowingSeasonDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class FMGrowingSeasonDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        ''' <summary>
        ''' Holds unrecognized incoming elements for re-emission; it is not itself serialized as a
        ''' named member.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' The county arrays sit beside the growing season arrays; nothing in the class ties a
        ''' county entry to a season entry.
        ''' </summary>
        Private CountyReadOnlyDeletedListField() As CountyReadOnly

        Private CountyReadOnlyListField() As CountyReadOnly

        Private DisconnectedField As Boolean

        ''' <summary>
        ''' Kept separate from FMGrowingSeasonListField without any check for items present in both.
        ''' </summary>
        Private FMGrowingSeasonDeletedListField() As FMGrowingSeason

        Private FMGrowingSeasonListField() As FMGrowingSeason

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

        <DataMember()> Public Property CountyReadOnlyDeletedList() As CountyReadOnly()
            Get
                Return Me.CountyReadOnlyDeletedListField
            End Get
            Set(ByVal value As CountyReadOnly())
                Me.CountyReadOnlyDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property CountyReadOnlyList() As CountyReadOnly()
            Get
                Return Me.CountyReadOnlyListField
            End Get
            Set(ByVal value As CountyReadOnly())
                Me.CountyReadOnlyListField = value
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

        <DataMember()> Public Property FMGrowingSeasonDeletedList() As FMGrowingSeason()
            Get
                Return Me.FMGrowingSeasonDeletedListField
            End Get
            Set(ByVal value As FMGrowingSeason())
                Me.FMGrowingSeasonDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property FMGrowingSeasonList() As FMGrowingSeason()
            Get
                Return Me.FMGrowingSeasonListField
            End Get
            Set(ByVal value As FMGrowingSeason())
                Me.FMGrowingSeasonListField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the stored array itself, so changes to its elements are visible
        ''' through the entity.
        ''' </summary>
        <DataMember()> Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(ByVal value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        ''' <summary>
        ''' Alphabetical member order puts the county pair first, then Disconnected, the
        ''' FMGrowingSeason pair, ServiceMessages, and this member last.
        ''' </summary>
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
        ''' DataContractSerializer does not call this constructor, so deserialized entities start
        ''' from field defaults.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
