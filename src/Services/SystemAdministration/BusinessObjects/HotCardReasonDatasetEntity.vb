' Packages HotCardReasonReadOnly records for data contract serialization as a current array and a
' deleted array, alongside a Disconnected flag and the session Guid. Accessors store and return
' field references with no validation or copying. Implementing IExtensibleDataObject lets members
' that this contract does not know pass through a deserialize-and-serialize cycle intact.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' Both ends must use this exact Name and Namespace for messages to match.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="HotCardReasonDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class HotCardReasonDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        Private DisconnectedField As Boolean

        ''' <summary>
        ''' Separate from HotCardReasonReadOnlyListField; the class does not keep the arrays
        ''' disjoint, and either may be Nothing.
        ''' </summary>
        Private HotCardReasonReadOnlyDeletedListField() As HotCardReasonReadOnly

        Private HotCardReasonReadOnlyListField() As HotCardReasonReadOnly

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

        <DataMember()> Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <DataMember()> Public Property HotCardReasonReadOnlyDeletedList() As HotCardReasonReadOnly()
            Get
                Return Me.HotCardReasonReadOnlyDeletedListField
            End Get
            Set(ByVal value As HotCardReasonReadOnly())
                Me.HotCardReasonReadOnlyDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property HotCardReasonReadOnlyList() As HotCardReasonReadOnly()
            Get
                Return Me.HotCardReasonReadOnlyListField
            End Get
            Set(ByVal value As HotCardReasonReadOnly())
                Me.HotCardReasonReadOnlyListField = value
            End Set
        End Property

        ''' <summary>
        ''' Alphabetical ordering writes this last, after Disconnected and the HotCardReasonReadOnly
        ''' pair.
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
        ''' Not called by DataContractSerializer, so incoming entities begin with default field
        ''' values.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
