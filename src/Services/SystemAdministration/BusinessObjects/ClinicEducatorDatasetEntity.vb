' Moves ClinicEducator records through data contract serialization as a current array and a
' deleted array, plus a Disconnected flag and the session Guid. Every property simply reads or
' writes its field, so the class adds no rules of its own to the data. IExtensibleDataObject
' support keeps unrecognized incoming elements so they are written back unchanged on the return
' trip.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' Name and Namespace set here define the contract; changing either breaks matching with the
    ''' other side.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="ClinicEducatorDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class ClinicEducatorDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Held separately from ClinicEducatorListField with no cross-check; either array may be
        ''' Nothing.
        ''' </summary>
        Private ClinicEducatorDeletedListField() As ClinicEducator

        Private ClinicEducatorListField() As ClinicEducator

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

        <DataMember()> Public Property ClinicEducatorDeletedList() As ClinicEducator()
            Get
                Return Me.ClinicEducatorDeletedListField
            End Get
            Set(ByVal value As ClinicEducator())
                Me.ClinicEducatorDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property ClinicEducatorList() As ClinicEducator()
            Get
                Return Me.ClinicEducatorListField
            End Get
            Set(ByVal value As ClinicEducator())
                Me.ClinicEducatorListField = value
            End Set
        End Property

        ''' <summary>
        ''' Always serialized; when never assigned it goes out as False.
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
        ''' DataContractSerializer bypasses this constructor when rebuilding an instance from a
        ''' message.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
