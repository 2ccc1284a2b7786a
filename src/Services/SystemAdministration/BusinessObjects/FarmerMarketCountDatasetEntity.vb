' Carries FarmersMarketCount records for data contract serialization as a current array and a
' deleted array, plus a Disconnected flag and the session Guid. Every property is a bare
' pass-through to its field, so the class imposes no rules on the data. IExtensibleDataObject
' support keeps undeclared incoming members and writes them back out on the return trip.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' The contract takes the class name, FarmerMarketCountDatasetEntity, which differs from the
    ''' FarmersMarketCount element type name; both spellings are part of the contract.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="FarmerMarketCountDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class FarmerMarketCountDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        Private DisconnectedField As Boolean

        ''' <summary>
        ''' Kept separate from FarmersMarketCountListField; nothing here checks the two arrays
        ''' against each other.
        ''' </summary>
        Private FarmersMarketCountDeletedListField() As FarmersMarketCount

        Private FarmersMarketCountListField() As FarmersMarketCount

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
        ''' Written as False when never assigned, so a receiver cannot tell unset from false.
        ''' </summary>
        <DataMember()> Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <DataMember()> Public Property FarmersMarketCountDeletedList() As FarmersMarketCount()
            Get
                Return Me.FarmersMarketCountDeletedListField
            End Get
            Set(ByVal value As FarmersMarketCount())
                Me.FarmersMarketCountDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property FarmersMarketCountList() As FarmersMarketCount()
            Get
                Return Me.FarmersMarketCountListField
            End Get
            Set(ByVal value As FarmersMarketCount())
                Me.FarmersMarketCountListField = value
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
        ''' DataContractSerializer skips this constructor, so any setup added here would not apply
        ''' to deserialized entities.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
