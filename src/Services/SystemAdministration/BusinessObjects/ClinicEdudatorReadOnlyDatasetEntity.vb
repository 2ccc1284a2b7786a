' Transfers ClinicEducatorReadOnly records by data contract serialization: a current array, a
' deleted array, a Disconnected flag and the session Guid. Accessors are direct field
' pass-throughs with no validation, so the entity holds exactly the references callers assign.
' Extension data preserves members that this contract version does not declare across a
' deserialize-and-serialize cycle.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' The contract Name repeats the class spelling exactly, so the wire name is
    ''' ClinicEdudatorReadOnlyDatasetEntity and any client must use that same spelling.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="ClinicEdudatorReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class ClinicEdudatorReadOnlyDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Distinct from ClinicEducatorReadOnlyListField; nothing here prevents overlap between the
        ''' two arrays.
        ''' </summary>
        Private ClinicEducatorReadOnlyDeletedListField() As ClinicEducatorReadOnly

        Private ClinicEducatorReadOnlyListField() As ClinicEducatorReadOnly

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

        <DataMember()> Public Property ClinicEducatorReadOnlyDeletedList() As ClinicEducatorReadOnly()
            Get
                Return Me.ClinicEducatorReadOnlyDeletedListField
            End Get
            Set(ByVal value As ClinicEducatorReadOnly())
                Me.ClinicEducatorReadOnlyDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property ClinicEducatorReadOnlyList() As ClinicEducatorReadOnly()
            Get
                Return Me.ClinicEducatorReadOnlyListField
            End Get
            Set(ByVal value As ClinicEducatorReadOnly())
                Me.ClinicEducatorReadOnlyListField = value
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
        ''' A value type that is never Nothing; an unassigned session ID still serializes as
        ''' Guid.Empty.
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
        ''' Not run when the serializer creates instances, so field defaults are all a deserialized
        ''' entity starts with.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
