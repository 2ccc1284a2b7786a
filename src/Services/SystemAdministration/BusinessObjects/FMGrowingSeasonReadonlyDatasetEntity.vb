' Moves FMGrowingSeasonReadonly records through data contract serialization as a current array and
' a deleted array, along with a Disconnected flag, service messages and the session Guid. Nothing
' here validates or relates the members; each accessor reads or writes its field reference
' directly. Extension data keeps incoming elements this contract does not declare so that they are
' written back unchanged.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' Name and Namespace fix the wire contract, which both ends must share exactly.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="FMGrowingSeasonReadonlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class FMGrowingSeasonReadonlyDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        Private DisconnectedField As Boolean

        ''' <summary>
        ''' Distinct from FMGrowingSeasonReadonlyListField; the entity does not stop the same record
        ''' appearing in both.
        ''' </summary>
        Private FMGrowingSeasonReadonlyDeletedListField() As FMGrowingSeasonReadonly

        Private FMGrowingSeasonReadonlyListField() As FMGrowingSeasonReadonly

        ''' <summary>
        ''' Either array may be Nothing; the class creates neither one.
        ''' </summary>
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

        <DataMember()> Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <DataMember()> Public Property FMGrowingSeasonReadonlyDeletedList() As FMGrowingSeasonReadonly()
            Get
                Return Me.FMGrowingSeasonReadonlyDeletedListField
            End Get
            Set(ByVal value As FMGrowingSeasonReadonly())
                Me.FMGrowingSeasonReadonlyDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property FMGrowingSeasonReadonlyList() As FMGrowingSeasonReadonly()
            Get
                Return Me.FMGrowingSeasonReadonlyListField
            End Get
            Set(ByVal value As FMGrowingSeasonReadonly())
                Me.FMGrowingSeasonReadonlyListField = value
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

        ''' <summary>
        ''' Never Nothing as a value type, so it is serialized on every message even when no caller
        ''' set it.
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
        ''' Not invoked when the serializer creates an instance from a message.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
