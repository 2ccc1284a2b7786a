' Carries ParticipantFarmerCount records in data contract form as a current array and a deleted
' array, plus a Disconnected flag and the session Guid. Properties only store or return their
' field references, with no validation or copying. IExtensibleDataObject support preserves
' incoming elements this contract does not declare, so they are written back unchanged.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' The contract Name keeps the "DataSet" casing of the class, and it must match the other side
    ''' exactly.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="ParticipantFarmerCountDataSetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class ParticipantFarmerCountDataSetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        Private DisconnectedField As Boolean

        ''' <summary>
        ''' Kept apart from ParticipantFarmerCountListField; nothing prevents the same record
        ''' appearing in both arrays.
        ''' </summary>
        Private ParticipantFarmerCountDeletedListField() As ParticipantFarmerCount

        Private ParticipantFarmerCountListField() As ParticipantFarmerCount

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

        ''' <summary>
        ''' Serialized even when never set, in which case it goes out as False.
        ''' </summary>
        <DataMember()> Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <DataMember()> Public Property ParticipantFarmerCountDeletedList() As ParticipantFarmerCount()
            Get
                Return Me.ParticipantFarmerCountDeletedListField
            End Get
            Set(ByVal value As ParticipantFarmerCount())
                Me.ParticipantFarmerCountDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property ParticipantFarmerCountList() As ParticipantFarmerCount()
            Get
                Return Me.ParticipantFarmerCountListField
            End Get
            Set(ByVal value As ParticipantFarmerCount())
                Me.ParticipantFarmerCountListField = value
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
        ''' DataContractSerializer does not call this constructor, so setup code added here would
        ''' not affect deserialized instances.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
