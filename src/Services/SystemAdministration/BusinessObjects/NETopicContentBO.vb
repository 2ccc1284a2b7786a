' Defines two serializable container types. Each holds a Disconnected flag, a SessionID and two
' pairs of arrays, and each pair has a current array and a deleted array of the same element type.
' Unlike the other record types in this namespace, they do not inherit WICBusinessObject. Instead
' they implement IExtensibleDataObject, so elements the serializer does not recognize while
' deserializing are kept in ExtensionData and written back when the object is serialized again.
' The properties hand out the stored arrays themselves, and nothing checks that an item in one
' array of a pair is absent from the other.
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects

    ''' <summary>
    ''' The contract name matches the class name. These members set no Order, so the serializer
    ''' writes them sorted by name: Disconnected, the deleted then current topic arrays, the deleted
    ''' then current pamphlet arrays, and SessionID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="NETopicPamphletsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class NETopicPamphletsDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject

        ''' <summary>
        ''' Holds the unrecognized elements captured during deserialization. It stays Nothing for
        ''' instances built in code and is not itself a data member, so the serializer treats it
        ''' separately from the others.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Private DisconnectedField As Boolean

        ''' <summary>
        ''' The deleted and current arrays are separate fields. Both start as Nothing rather than
        ''' empty, so code that loops over them must check for Nothing first. Nothing serializes as
        ''' a nil element, while an empty array serializes as an element with no children.
        ''' </summary>
        Private NETopicNutritionEducationTopicDeletedListField() As NETopicNutritionEducationTopic

        Private NETopicNutritionEducationTopicListField() As NETopicNutritionEducationTopic

        Private NETopicPamphletDeletedListField() As NETopicPamphlet

        Private NETopicPamphletListField() As NETopicPamphlet

        ''' <summary>
        ''' A SessionID never assigned reads as Guid.Empty. Disconnected likewise defaults to False.
        ''' </summary>
        Private SessionIDField As System.Guid

#Region "Constructor"

        ''' <summary>
        ''' The serializer does not call this constructor when it rebuilds an instance from a
        ''' message. Any initialization added here would apply only to objects created with New.
        ''' </summary>
        Public Sub New()

        End Sub

#End Region

        ''' <summary>
        ''' Implements the interface member. Replacing or clearing this value discards the
        ''' unrecognized elements that would otherwise be written back on the next serialization.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NETopicNutritionEducationTopicDeletedList() As NETopicNutritionEducationTopic()
            Get
                ' Returns the stored array itself, not a copy, so changing its elements through
                ' the returned reference changes this object's contents.
                Return Me.NETopicNutritionEducationTopicDeletedListField
            End Get
            Set
                Me.NETopicNutritionEducationTopicDeletedListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NETopicNutritionEducationTopicList() As NETopicNutritionEducationTopic()
            Get
                Return Me.NETopicNutritionEducationTopicListField
            End Get
            Set
                Me.NETopicNutritionEducationTopicListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NETopicPamphletDeletedList() As NETopicPamphlet()
            Get
                Return Me.NETopicPamphletDeletedListField
            End Get
            Set
                Me.NETopicPamphletDeletedListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NETopicPamphletList() As NETopicPamphlet()
            Get
                Return Me.NETopicPamphletListField
            End Get
            Set
                Me.NETopicPamphletListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Has the same shape as the container above but uses different element types for its two
    ''' pairs. It is a distinct contract, so a message for one container cannot be read as the
    ''' other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="NutritionEducationTopicsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class NutritionEducationTopicsDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject

        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Private DisconnectedField As Boolean

        ''' <summary>
        ''' The same rule holds for this pair and the pamphlet-item pair: each array starts as
        ''' Nothing, and the getters return the stored arrays by reference.
        ''' </summary>
        Private NutritionEducationTopicReadOnlyDeletedListField() As NutritionEducationTopicReadOnly

        Private NutritionEducationTopicReadOnlyListField() As NutritionEducationTopicReadOnly

        Private PamphletItemsReadOnlyDeletedListField() As PamphletItemsReadOnly

        Private PamphletItemsReadOnlyListField() As PamphletItemsReadOnly

        Private SessionIDField As System.Guid

#Region "Constructor"

        ''' <summary>
        ''' As with the first container, deserialization skips this constructor, so the arrays are
        ''' whatever the message supplied or Nothing.
        ''' </summary>
        Public Sub New()

        End Sub

#End Region

        ''' <summary>
        ''' Same extension-data handling as the first container. Leave this value intact to keep
        ''' unrecognized elements through a round trip.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NutritionEducationTopicReadOnlyDeletedList() As NutritionEducationTopicReadOnly()
            Get
                Return Me.NutritionEducationTopicReadOnlyDeletedListField
            End Get
            Set
                Me.NutritionEducationTopicReadOnlyDeletedListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NutritionEducationTopicReadOnlyList() As NutritionEducationTopicReadOnly()
            Get
                Return Me.NutritionEducationTopicReadOnlyListField
            End Get
            Set
                Me.NutritionEducationTopicReadOnlyListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PamphletItemsReadOnlyDeletedList() As PamphletItemsReadOnly()
            Get
                Return Me.PamphletItemsReadOnlyDeletedListField
            End Get
            Set
                Me.PamphletItemsReadOnlyDeletedListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PamphletItemsReadOnlyList() As PamphletItemsReadOnly()
            Get
                Return Me.PamphletItemsReadOnlyListField
            End Get
            Set
                Me.PamphletItemsReadOnlyListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property

    End Class

End Namespace
