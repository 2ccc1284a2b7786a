' Declares plain data-contract classes whose state the DataContractSerializer moves as XML: a base
' contract with two change flags, an error payload, several entities that pair two same-typed
' arrays with a flag and a session id, and a merge request with its change rows. Every class is
' private fields behind get/set properties, with no logic, validation or copying, so all behaviour
' lies in the serializer and in callers. Each class keeps an ExtensionData bag so elements it does
' not declare survive a read followed by a write. Wire names come from the DataContract names and
' namespaces and from the property names, so renaming any of them breaks matching with the other
' side.
Imports System
Imports System.Runtime.Serialization

Namespace Services.Base.BusinessObjects
    
    ''' <summary>
    ''' The KnownType list tells the serializer which concrete types it may meet in an element
    ''' declared as WICBusinessObject; an instance of an unlisted type in such an element cannot be
    ''' serialized or deserialized, so each further type meant to travel that way needs its own line
    ''' here. The Name and Namespace given in the DataContract attribute, not the VB namespace,
    ''' decide which XML elements map to this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WICBusinessObject", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NETopicNutritionEducationTopic)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NETopicPamphlet)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationTopicReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationPamphletReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationSubTopicReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationCounselingPointReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.PamphletItemsReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.SubTopicNutritionEducationTopic)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationSubTopic)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationCounselingPoint)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.Survey)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.Question)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.Answer)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.SurveySearchResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.WaitListCriteria)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.SurveyReadonly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.QuestionReadonly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.AnswerReadonly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.SignaturePadPrompt)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.ParticipantRiskCode)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.ParticipantRiskCodePriority)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.ProgramType)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.Organization)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicOrganization)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.OrganizationReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.GrowthData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationTopic)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEdClass)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuideline)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicStaffing)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicEducator)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicEducatorReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.BFPeerCounselor)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.BFPeerCounselorDetail)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.ParticipantCount)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.BFPCReadonly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.BFPCDocType)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.InterviewStarter)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelineRO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.HotCardReasonReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeasonReadonly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.LAFMDetail)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.CountyReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeason)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.FMAgencyGrowingSeasonHeader)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.FMAgencyGrowingSeasonDetail)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeasonCounty)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.FI)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.MFIGrouping)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.StateRx)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.SRxContents)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.StateFI)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.SFIContents)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.FarmersMarketCount)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.ParticipantFarmerCount)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputTemplateReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorPGFactors)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.SignaturePadPromptReadonly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.CardReaderText)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.CardReaderTextReadOnly)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALMEBEX.Services.SystemAdministration.BusinessObjects.BloodRiskValue))>  _
    Public Class WICBusinessObject
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Holds any XML members of an incoming WICBusinessObject element that this class does not
        ''' declare; the serializer fills it on read and emits its contents again on write, so extra
        ''' data from the sender is kept when the object is sent on.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing field for isChanged. Deserialization sets fields without running a constructor,
        ''' so a field initializer added here would not apply to objects read from a message.
        ''' </summary>
        Private isChangedField As Boolean
        
        ''' <summary>
        ''' Backing field for isNew; nothing in the class ties it to isChangedField, so every
        ''' combination of the two flags can be stored and sent.
        ''' </summary>
        Private isNewField As Boolean
        
        ''' <summary>
        ''' The serializer reaches ExtensionData through the IExtensibleDataObject interface rather
        ''' than by direct calls in this code, which is why the analysis warning about uncalled code
        ''' is suppressed.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the stored bag itself, not a copy; it stays Nothing until the serializer
                ' or a caller assigns one.
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing discards any undeclared members held, so they are not written
                ' on the next serialization of this object.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Name is given, so the element is called isChanged exactly, lower-case first letter
        ''' included; renaming the property changes the wire name and the other side would no longer
        ''' match it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isChanged() As Boolean
            Get
                ' Pure read; the class never sets this flag on its own, so it reflects only what a
                ' caller or the incoming message supplied.
                Return Me.isChangedField
            End Get
            Set
                ' Setting the flag does not touch isNewField or ExtensionData.
                Me.isChangedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Without an Order value members are written alphabetically, so isChanged precedes isNew,
        ''' and a contract deriving from this one writes both before its own members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isNew() As Boolean
            Get
                ' IsRequired is left at False, so a message lacking an isNew element still
                ' deserializes and this returns False.
                Return Me.isNewField
            End Get
            Set
                ' Stores the value as given; nothing here stops a caller from setting it on an
                ' object that was read from a message.
                Me.isNewField = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Exception to return to the client
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Public Class TALMEBEXServiceException
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Round-trip bag for undeclared members, as in WICBusinessObject. This class inherits
        ''' Object, not System.Exception, so despite its name it cannot be thrown; it only carries
        ''' error details as data.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ErrorId is an Integer, so a message without that element leaves it at 0; no value is
        ''' treated specially anywhere in this class.
        ''' </summary>
        Private ErrorIdField As Integer
        
        ''' <summary>
        ''' Held by reference with no copying in either accessor, so a caller that changes an
        ''' element of the returned array changes what this object will send.
        ''' </summary>
        Private ExceptionsField() As String
        
        ''' <summary>
        ''' Message, Source and StackTrace are ordinary strings, unrelated to the System.Exception
        ''' members of the same names, and each is Nothing when its element is absent from the
        ''' message.
        ''' </summary>
        Private MessageField As String
        
        ''' <summary>
        ''' Stored and sent unchanged; nothing in the class fills it from a real exception.
        ''' </summary>
        Private SourceField As String
        
        ''' <summary>
        ''' Written last, as members go alphabetically on the wire: ErrorId, Exceptions, Message,
        ''' Source, StackTrace.
        ''' </summary>
        Private StackTraceField As String
        
        ''' <summary>
        ''' Same suppression as in WICBusinessObject: the serializer, through the interface, is the
        ''' caller of this property.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns whichever bag was last assigned, by the serializer or by a caller.
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element is named ErrorId; changing the property name changes what the other side
        ''' must send and read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorId() As Integer
            Get
                Return Me.ErrorIdField
            End Get
            Set
                Me.ErrorIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each array entry becomes one child element; an empty array and Nothing are written
        ''' differently, the second as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Exceptions() As String()
            Get
                ' Returns the same array instance that was stored, not a copy.
                Return Me.ExceptionsField
            End Get
            Set
                Me.ExceptionsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Carried as free text; nothing here limits its length or content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                Me.MessageField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Source() As String
            Get
                Return Me.SourceField
            End Get
            Set
                Me.SourceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the read-only StackTrace of System.Exception, this one is a plain settable string
        ''' and is sent exactly as assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StackTrace() As String
            Get
                Return Me.StackTraceField
            End Get
            Set
                Me.StackTraceField = value
            End Set
        End Property
    End Class
End Namespace

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' Carries two arrays of UIOutputTemplateReadOnly with a Disconnected flag and a SessionID.
    ''' Like VendorPeerGroupDatasetEntity it declares no ServiceMessages member, so such an element
    ''' from a sender lands in ExtensionData rather than in a property.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UIOutputTemplateDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>  _
    Public Class UIOutputTemplateDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Keeps undeclared members, including any ServiceMessages element, across a read and a
        ''' later write.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Only stored and sent; no member of this class reads the flag or acts on it.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' SessionID is a Guid, a value type, so the getter hands out a copy and the stored id
        ''' changes only through the setter.
        ''' </summary>
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' The two arrays share one element type but are independent: nothing here keeps an item
        ''' out of both, or requires either to be non-Nothing.
        ''' </summary>
        Private UIOutputTemplateReadOnlyDeletedListField() As UIOutputTemplateReadOnly
        
        ''' <summary>
        ''' Wire order is Disconnected, SessionID, then the DeletedList array before the List array,
        ''' because D sorts before L.
        ''' </summary>
        Private UIOutputTemplateReadOnlyListField() As UIOutputTemplateReadOnly
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name Disconnected recurs in the other dataset entities, but each class
        ''' declares it on its own rather than through a shared base.
        ''' </summary>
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
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' UIOutputTemplateReadOnly is also in WICBusinessObject's known-type list, so the same
        ''' objects can travel in an element typed as either contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UIOutputTemplateReadOnlyDeletedList() As UIOutputTemplateReadOnly()
            Get
                ' Returns the stored array reference; changing its elements changes what will be
                ' sent.
                Return Me.UIOutputTemplateReadOnlyDeletedListField
            End Get
            Set
                Me.UIOutputTemplateReadOnlyDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UIOutputTemplateReadOnlyList() As UIOutputTemplateReadOnly()
            Get
                Return Me.UIOutputTemplateReadOnlyListField
            End Get
            Set
                ' Replacing this array leaves UIOutputTemplateReadOnlyDeletedListField as it was;
                ' the two are never updated together.
                Me.UIOutputTemplateReadOnlyListField = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents a VendorPGFactors data set sent to client
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VendorPeerGroupDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>  _
    Public Class VendorPeerGroupDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Same round-trip bag as the other entities; this class follows the layout of
        ''' UIOutputTemplateDatasetEntity with VendorPGFactors as the element type.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Written before VendorPGFactorsListField on the wire, for the same alphabetical reason as
        ''' in UIOutputTemplateDatasetEntity.
        ''' </summary>
        Private VendorPGFactorsDeletedListField() As VendorPGFactors
        
        ''' <summary>
        ''' VendorPGFactors is among WICBusinessObject's known types too, so its instances can also
        ''' be sent through that contract.
        ''' </summary>
        Private VendorPGFactorsListField() As VendorPGFactors
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wire order for this class: Disconnected, SessionID, VendorPGFactorsDeletedList,
        ''' VendorPGFactorsList.
        ''' </summary>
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
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An absent element leaves this Nothing rather than an empty array, so code reading it has
        ''' to allow for Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPGFactorsDeletedList() As VendorPGFactors()
            Get
                Return Me.VendorPGFactorsDeletedListField
            End Get
            Set
                Me.VendorPGFactorsDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPGFactorsList() As VendorPGFactors()
            Get
                Return Me.VendorPGFactorsListField
            End Get
            Set
                ' The setter keeps the caller's array, so later edits the caller makes to that
                ' array show up here as well.
                Me.VendorPGFactorsListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Bundles a FromId, a ToId and a list of MergeUtilityDataChange rows with a Disconnected flag,
    ''' a SessionID and ServiceMessages; the class stores them independently and does not check that
    ''' the rows refer to either id.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MergeUtilityEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>  _
    Public Class MergeUtilityEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stored and sent; no member of this class reads it.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' FromId and ToId are separate Guid values; the class neither requires them to differ nor
        ''' compares them with anything.
        ''' </summary>
        Private FromIdField As System.Guid
        
        ''' <summary>
        ''' Each entry is a full MergeUtilityDataChange contract, whose own undeclared members are
        ''' kept in that row's ExtensionData.
        ''' </summary>
        Private MergeUtilityDataChangeListField() As MergeUtilityDataChange
        
        ''' <summary>
        ''' ServiceMessages sorts after MergeUtilityDataChangeList and before SessionID, since r
        ''' precedes s, and elements are written in that order.
        ''' </summary>
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' ToId sorts last among the members, so it is the final element written.
        ''' </summary>
        Private ToIdField As System.Guid
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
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
        Public Property FromId() As System.Guid
            Get
                Return Me.FromIdField
            End Get
            Set
                Me.FromIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An absent element leaves the array Nothing, not empty, so code that loops over it must
        ''' handle Nothing first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MergeUtilityDataChangeList() As MergeUtilityDataChange()
            Get
                Return Me.MergeUtilityDataChangeListField
            End Get
            Set
                Me.MergeUtilityDataChangeListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Entries keep the order they have in the array when written and read back.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ToId() As System.Guid
            Get
                Return Me.ToIdField
            End Get
            Set
                Me.ToIdField = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Merge Utility data change object
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MergeUtilityDataChange", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>  _
    Public Class MergeUtilityDataChange
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Each change row carries its own undeclared members, apart from those of the
        ''' MergeUtilityEntity that holds it.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ChangeToId is one Guid per row while RecordId is an array, so a single row can pair many
        ''' record ids with one ChangeToId.
        ''' </summary>
        Private ChangeToIdField As System.Guid
        
        ''' <summary>
        ''' Despite the singular name this is an array; Nothing, empty and many entries are all
        ''' possible.
        ''' </summary>
        Private RecordIdField() As System.Guid
        
        ''' <summary>
        ''' SetClause and TableName are plain strings that this class stores and sends unchanged.
        ''' </summary>
        Private SetClauseField As String
        
        ''' <summary>
        ''' On the wire a row's members go ChangeToId, RecordId, SetClause, TableName.
        ''' </summary>
        Private TableNameField As String
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ChangeToId() As System.Guid
            Get
                Return Me.ChangeToIdField
            End Get
            Set
                Me.ChangeToIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Guid in the array becomes its own child element under RecordId.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecordId() As System.Guid()
            Get
                Return Me.RecordIdField
            End Get
            Set
                Me.RecordIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SetClause() As String
            Get
                Return Me.SetClauseField
            End Get
            Set
                Me.SetClauseField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TableName() As String
            Get
                Return Me.TableNameField
            End Get
            Set
                Me.TableNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs two SignaturePadPromptReadonly arrays with a Disconnected flag, a SessionID and a
    ''' ServiceMessages array; unlike UIOutputTemplateDatasetEntity it has a declared member for
    ''' service messages.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SignaturePadPromptReadonlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>  _
    Public Class SignaturePadPromptReadonlyDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' Written between Disconnected and SessionID on the wire, as r sorts before s.
        ''' </summary>
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' SignaturePadPromptReadonly is also a WICBusinessObject known type; this array and the
        ''' next are kept independently.
        ''' </summary>
        Private SignaturePadPromptReadonlyDeletedListField() As SignaturePadPromptReadonly
        
        Private SignaturePadPromptReadonlyListField() As SignaturePadPromptReadonly
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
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
        
        ''' <summary>
        ''' An absent element leaves this Nothing; an empty array means the sender wrote the element
        ''' with no entries.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignaturePadPromptReadonlyDeletedList() As SignaturePadPromptReadonly()
            Get
                ' Returns the stored array reference itself, so edits through it reach this
                ' object.
                Return Me.SignaturePadPromptReadonlyDeletedListField
            End Get
            Set
                Me.SignaturePadPromptReadonlyDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignaturePadPromptReadonlyList() As SignaturePadPromptReadonly()
            Get
                Return Me.SignaturePadPromptReadonlyListField
            End Get
            Set
                ' Replacing this array does not alter the deleted array or ServiceMessagesField.
                Me.SignaturePadPromptReadonlyListField = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents a CardReaderText data set sent to client for update
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CardReaderTextDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>  _
    Public Class CardReaderTextDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Here the arrays sort first on the wire, since CardReaderText precedes Disconnected
        ''' alphabetically, so the field order matches the element order.
        ''' </summary>
        Private CardReaderTextDeletedListField() As CardReaderText
        
        ''' <summary>
        ''' CardReaderText is a WICBusinessObject known type; the read-only variant travels in
        ''' CardReaderTextReadOnlyDatasetEntity instead.
        ''' </summary>
        Private CardReaderTextListField() As CardReaderText
        
        ''' <summary>
        ''' Only stored and sent; nothing in this class reads the flag.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        Private ServiceMessagesField() As String
        
        ''' <summary>
        ''' A Guid value; reading it yields a copy, so only the setter changes the stored id.
        ''' </summary>
        Private SessionIDField As System.Guid
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name follows the property name, so CardReaderTextDeletedList must match what
        ''' the other side expects exactly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CardReaderTextDeletedList() As CardReaderText()
            Get
                Return Me.CardReaderTextDeletedListField
            End Get
            Set
                Me.CardReaderTextDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CardReaderTextList() As CardReaderText()
            Get
                ' Returns the stored array without copying; Nothing when the message had no such
                ' element.
                Return Me.CardReaderTextListField
            End Get
            Set
                Me.CardReaderTextListField = value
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
        
        ''' <summary>
        ''' No IsRequired is set, so a message without ServiceMessages still deserializes and this
        ''' stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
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
    
    '''<summary>
    '''Represents a CardReaderText data set sent to client with no update
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CardReaderTextReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>  _
    Public Class CardReaderTextReadOnlyDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Same two-array layout as CardReaderTextDatasetEntity, but typed to
        ''' CardReaderTextReadOnly, which is also among WICBusinessObject's known types.
        ''' </summary>
        Private CardReaderTextReadOnlyDeletedListField() As CardReaderTextReadOnly
        
        ''' <summary>
        ''' Nothing ties this array to the deleted one; an item may appear in both or in neither.
        ''' </summary>
        Private CardReaderTextReadOnlyListField() As CardReaderTextReadOnly
        
        Private DisconnectedField As Boolean
        
        Private ServiceMessagesField() As String
        
        ''' <summary>
        ''' Written last on the wire, after ServiceMessages, because s-e sorts after s-e-r.
        ''' </summary>
        Private SessionIDField As System.Guid
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CardReaderTextReadOnlyDeletedList() As CardReaderTextReadOnly()
            Get
                Return Me.CardReaderTextReadOnlyDeletedListField
            End Get
            Set
                Me.CardReaderTextReadOnlyDeletedListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Renaming this property changes the XML element name and breaks matching with the other
        ''' side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CardReaderTextReadOnlyList() As CardReaderTextReadOnly()
            Get
                Return Me.CardReaderTextReadOnlyListField
            End Get
            Set
                Me.CardReaderTextReadOnlyListField = value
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
        Public Property ServiceMessages() As String()
            Get
                ' Returns the stored array reference, so added handling of these messages sees
                ' exactly what was sent.
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                ' Setting SessionID does not touch the arrays, flag or messages; each member
                ' changes independently.
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
End Namespace
