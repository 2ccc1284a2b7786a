' Bundles BFPC document-type records for data contract serialization: a current array, a separate
' deleted array, an optional service exception and the session Guid travel together as one message
' body. Each property only reads or writes its backing field, so the serializer sees exactly the
' array or exception object a caller assigned. Implementing IExtensibleDataObject lets elements
' this contract does not declare survive a deserialize-then-serialize round trip instead of being
' dropped.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' The wire identity comes from the explicit Name and Namespace here, not from the class name,
    ''' so renaming the class keeps the contract intact while editing either value stops it matching
    ''' the other side.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="BFPCDocumentationDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class BFPCDocumentationDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        ''' <summary>
        ''' The serializer fills this with incoming elements it cannot map to a DataMember and
        ''' writes them back out on the next serialization; it is not itself a data member.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject

        Private BFPCDocTypeDeletedListField() As BFPCDocType

        Private BFPCDocTypeListField() As BFPCDocType

        Private EntityExceptionField As TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException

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
        ''' With no Order given, DataContractSerializer writes members alphabetically, so
        ''' BFPCDocTypeDeletedList comes before BFPCDocTypeList because "D" sorts ahead of "L" at
        ''' the first differing character.
        ''' </summary>
        <DataMember()> Public Property BFPCDocTypeDeletedList() As BFPCDocType()
            Get
                Return Me.BFPCDocTypeDeletedListField
            End Get
            Set(ByVal value As BFPCDocType())
                Me.BFPCDocTypeDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property BFPCDocTypeList() As BFPCDocType()
            Get
                Return Me.BFPCDocTypeListField
            End Get
            Set(ByVal value As BFPCDocType())
                Me.BFPCDocTypeListField = value
            End Set
        End Property

        ''' <summary>
        ''' A subclass of TALMEBEXServiceException assigned here fails to serialize unless that
        ''' subclass is registered as a known type.
        ''' </summary>
        <DataMember()> Public Property EntityException() As TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException
            Get
                Return Me.EntityExceptionField
            End Get
            Set(ByVal value As TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                Me.EntityExceptionField = value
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
        ''' DataContractSerializer creates instances without calling this constructor, so any setup
        ''' added here would only affect entities built in code, not deserialized ones.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
