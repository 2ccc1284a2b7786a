' Transfers IncomeGuidelineRO records by data contract serialization in a current array and a
' deleted array, with a Disconnected flag, service messages and the session Guid. The class
' relates none of these members and checks nothing; each property only reads or writes its field.
' Extension data keeps unknown incoming elements so that they reappear when the entity is
' serialized again.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' The wire contract is this Name and Namespace, independent of the class name.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="IncomeGuidelinesReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class IncomeGuidelinesReadOnlyDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        Private DisconnectedField As Boolean

        ''' <summary>
        ''' Held apart from IncomeGuidelineROListField, with no check for entries appearing in both.
        ''' </summary>
        Private IncomeGuidelineRODeletedListField() As IncomeGuidelineRO

        Private IncomeGuidelineROListField() As IncomeGuidelineRO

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

        <DataMember()> Public Property IncomeGuidelineRODeletedList() As IncomeGuidelineRO()
            Get
                Return Me.IncomeGuidelineRODeletedListField
            End Get
            Set(ByVal value As IncomeGuidelineRO())
                Me.IncomeGuidelineRODeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property IncomeGuidelineROList() As IncomeGuidelineRO()
            Get
                Return Me.IncomeGuidelineROListField
            End Get
            Set(ByVal value As IncomeGuidelineRO())
                Me.IncomeGuidelineROListField = value
            End Set
        End Property

        ''' <summary>
        ''' Returned by reference, not copied, so a caller editing the array edits the entity's
        ''' messages.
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
        ''' DataContractSerializer bypasses this constructor when deserializing.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
