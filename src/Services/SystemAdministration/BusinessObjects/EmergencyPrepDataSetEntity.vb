' Carries two independent record sets, FI items and StateRx items, each as a current array and a
' deleted array, through data contract serialization together with a Disconnected flag, service
' messages and the session Guid. No member depends on another, and every accessor is a plain field
' read or write. Extension data keeps undeclared incoming elements so they survive a round trip.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' Contract name and namespace are set explicitly and must match the other side exactly.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="EmergencyPrepDataSetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class EmergencyPrepDataSetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        Private DisconnectedField As Boolean

        ''' <summary>
        ''' Separate from FIListField; the class does not reconcile the two arrays or keep them
        ''' disjoint.
        ''' </summary>
        Private FIDeletedListField() As FI

        Private FIListField() As FI

        Private ServiceMessagesField() As String

        Private SessionIDField As System.Guid

        ''' <summary>
        ''' Same pattern as the FI pair, and independent of it; the StateRx arrays are never checked
        ''' against each other.
        ''' </summary>
        Private StateRxDeletedListField() As StateRx

        Private StateRxListField() As StateRx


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

        <DataMember()> Public Property FIDeletedList() As FI()
            Get
                Return Me.FIDeletedListField
            End Get
            Set(ByVal value As FI())
                Me.FIDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property FIList() As FI()
            Get
                Return Me.FIListField
            End Get
            Set(ByVal value As FI())
                Me.FIListField = value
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
        ''' With no Order, members are written alphabetically: ServiceMessages comes before
        ''' SessionID because "r" sorts before "s" at the third character, and both come before the
        ''' StateRx pair.
        ''' </summary>
        <DataMember()> Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property

        <DataMember()> Public Property StateRxDeletedList() As StateRx()
            Get
                Return Me.StateRxDeletedListField
            End Get
            Set(ByVal value As StateRx())
                Me.StateRxDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property StateRxList() As StateRx()
            Get
                Return Me.StateRxListField
            End Get
            Set(ByVal value As StateRx())
                Me.StateRxListField = value
            End Set
        End Property

#End Region


#Region " Constructor/Destroctor "
        ''' <summary>
        ''' Skipped by DataContractSerializer during deserialization, so initialization placed here
        ''' would not reach incoming entities.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
