' Sends InterviewStarter records through data contract serialization as a current array and a
' deleted array, along with an optional exception and the session Guid. Each property is a plain
' field pass-through, so the entity holds exactly what callers assign. Implementing
' IExtensibleDataObject keeps undeclared incoming members so they survive a round trip.
Option Strict On
Option Explicit On 

Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects


    ''' <summary>
    ''' Name and Namespace set the contract identity, which must be the same on both sides.
    ''' </summary>
    <DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="InterviewStartersDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
    Public Class InterviewStartersDatasetEntity
        Implements IExtensibleDataObject


#Region " Class Members "
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Declared as System.Exception, so a derived exception assigned here can only be
        ''' serialized if the serializer knows that derived type.
        ''' </summary>
        Private EntityExceptionField As System.Exception

        ''' <summary>
        ''' Separate from InterviewStarterListField; the class does not enforce that the arrays are
        ''' disjoint.
        ''' </summary>
        Private InterviewStarterDeletedListField() As InterviewStarter

        Private InterviewStarterListField() As InterviewStarter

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

        <DataMember()> Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set(ByVal value As System.Exception)
                Me.EntityExceptionField = value
            End Set
        End Property

        <DataMember()> Public Property InterviewStarterDeletedList() As InterviewStarter()
            Get
                Return Me.InterviewStarterDeletedListField
            End Get
            Set(ByVal value As InterviewStarter())
                Me.InterviewStarterDeletedListField = value
            End Set
        End Property

        <DataMember()> Public Property InterviewStarterList() As InterviewStarter()
            Get
                Return Me.InterviewStarterListField
            End Get
            Set(ByVal value As InterviewStarter())
                Me.InterviewStarterListField = value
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
        ''' Not run during deserialization, so entities arriving over the wire start from field
        ''' defaults.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

    End Class
End Namespace
