' Wraps ClinicStaffing records for data contract serialization in a current array and a deleted
' array, with a Disconnected flag and the session Guid alongside. The class performs no checks;
' each property just stores or returns its field reference. Implementing IExtensibleDataObject
' means unknown members in an incoming message are kept and written back out rather than lost.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' The contract is named after the class, ClinicStaffingProfileDatasetEntity, not after the
    ''' ClinicStaffing element type it holds.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="ClinicStaffingProfileDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class ClinicStaffingProfileDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Kept apart from ClinicStaffingListField; the entity does not check that the two arrays
        ''' are disjoint.
        ''' </summary>
        Private ClinicStaffingDeletedListField() As ClinicStaffing

        Private ClinicStaffingListField() As ClinicStaffing

        Private DisconnectedField As Boolean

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

        <DataMember()> Public Property ClinicStaffingDeletedList() As ClinicStaffing()
            Get
                Return Me.ClinicStaffingDeletedListField
            End Get
            Set(ByVal value As ClinicStaffing())
                Me.ClinicStaffingDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property ClinicStaffingList() As ClinicStaffing()
            Get
                Return Me.ClinicStaffingListField
            End Get
            Set(ByVal value As ClinicStaffing())
                Me.ClinicStaffingListField = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to False and is serialized whether or not it was set.
        ''' </summary>
        <DataMember()> Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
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
        ''' DataContractSerializer does not call this, so deserialized entities get no
        ''' constructor-time setup.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
