' Defines data-contract entities that DataContractSerializer uses to carry arrays of records
' between a service and its callers, all under one shared contract namespace with each class's own
' name as its contract name. Every entity pairs a list array with a deleted-list array of the same
' element type and holds a Guid SessionID. Each also holds either a Disconnected flag, in some
' cases with a ServiceMessages string array, or an EntityException. Every property stores and
' returns exactly what it is given, with no validation, copying or defaulting. Each class
' implements IExtensibleDataObject, so elements the serializer does not recognise are kept in
' ExtensionData and written back out, and an entity relayed by an older party keeps data from a
' newer contract.
Option Strict On
Option Explicit On


Namespace Services.SystemAdministration.BusinessObjects
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="NutritionEducationSubTopicDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObj"& _ 
        "ects")>  _
    Partial Public Class NutritionEducationSubTopicDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Filled only through the IExtensibleDataObject interface with incoming elements that
        ''' match no data member of this class. Reusing this instance for the reply writes those
        ''' elements again, so a read-modify-write pass keeps fields this class does not declare.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Boolean is a value type, so this member is always written. It reads as False when the
        ''' element is missing from an incoming message, so "not sent" cannot be told apart from
        ''' "sent as False".
        ''' </summary>
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' Guid is a structure and can never be Nothing, so every serialized instance carries a
        ''' SessionID element whether or not a caller assigned one.
        ''' </summary>
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Has the same element type as the list below but is serialized as its own member, so one
        ''' message can carry two independent arrays. Nothing in this class moves items between them
        ''' or stops one item from appearing in both.
        ''' </summary>
        Private SubTopicNutritionEducationTopicDeletedListField() As SubTopicNutritionEducationTopic
        
        ''' <summary>
        ''' Stays Nothing until it is assigned or deserialized, and an absent element leaves it
        ''' Nothing rather than an empty array, so consumers must test for Nothing before looping.
        ''' </summary>
        Private SubTopicNutritionEducationTopicListField() As SubTopicNutritionEducationTopic
        
        ''' <summary>
        ''' Has no DataMember attribute because the serializer reaches this property through the
        ''' interface, so it never appears as an element of its own.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer assigns this after a read. Replacing or clearing it drops the
                ' unrecognised elements that would otherwise be written out again.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Name, Order or IsRequired is given, so the element name is the property name, the
        ''' element is optional on input, and wire position follows ordinal name order:
        ''' Disconnected, SessionID, SubTopicNutritionEducationTopicDeletedList,
        ''' SubTopicNutritionEducationTopicList. SessionID comes before SubTopic because 'e' sorts
        ''' before 'u'.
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
        ''' Renaming this property renames its element and can move its wire position, so a
        ''' counterpart still using the old name would stop matching it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubTopicNutritionEducationTopicDeletedList() As SubTopicNutritionEducationTopic()
            Get
                ' Returns the stored array itself, not a copy, so writing to an element of the
                ' result changes this entity.
                Return Me.SubTopicNutritionEducationTopicDeletedListField
            End Get
            Set
                ' Keeps the caller's array reference, so later edits the caller makes to that
                ' array are visible through this property.
                Me.SubTopicNutritionEducationTopicDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubTopicNutritionEducationTopicList() As SubTopicNutritionEducationTopic()
            Get
                Return Me.SubTopicNutritionEducationTopicListField
            End Get
            Set
                Me.SubTopicNutritionEducationTopicListField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SurveyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObj"& _ 
        "ects")>  _
    Partial Public Class SurveyDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Declared Partial, so another declaration of this class can add members. Any added
        ''' property marked DataMember joins the contract and shifts the alphabetical wire layout.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' Both the array and any entry in it may be Nothing after deserialization, so code that
        ''' shows these messages has to guard both levels.
        ''' </summary>
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        Private SurveyDeletedListField() As Survey
        
        Private SurveyListField() As Survey
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wire order here is Disconnected, ServiceMessages, SessionID, SurveyDeletedList,
        ''' SurveyList. ServiceMessages comes before SessionID because at the third character 'r'
        ''' sorts before 's'.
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
        Public Property ServiceMessages() As String()
            Get
                ' Arrays have a fixed length, so adding a message means building a longer array
                ' and assigning it through the setter. Editing the returned array cannot grow it.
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
        
        ''' <summary>
        ''' Serialized separately from SurveyList, but both arrays use the Survey contract, so a
        ''' change to Survey changes both members alike.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyDeletedList() As Survey()
            Get
                Return Me.SurveyDeletedListField
            End Get
            Set
                Me.SurveyDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyList() As Survey()
            Get
                ' Shares its array with whoever set it, so two entities given the same array see
                ' each other's element changes.
                Return Me.SurveyListField
            End Get
            Set
                Me.SurveyListField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SurveySearchResultsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Busin"& _ 
        "essObjects")>  _
    Partial Public Class SurveySearchResultsDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Its fields line up with SurveyDatasetEntity, but its contract name and element type
        ''' differ. A message written for one therefore does not deserialize as the other.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Can hold a different number of elements than the list below. Nothing relates positions
        ''' or lengths across the two arrays.
        ''' </summary>
        Private SurveySearchResultDeletedListField() As SurveySearchResult
        
        Private SurveySearchResultListField() As SurveySearchResult
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The class carries DebuggerStepThrough, so stepping into this or any other accessor here
        ''' skips over it.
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
        
        ''' <summary>
        ''' Wire order here is Disconnected, ServiceMessages, SessionID,
        ''' SurveySearchResultDeletedList, SurveySearchResultList, fixed by ordinal name comparison
        ''' rather than by declaration order.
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
        
        ''' <summary>
        ''' A value written here goes out unchanged. This class never compares it, generates it or
        ''' checks it.
        ''' </summary>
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
        Public Property SurveySearchResultDeletedList() As SurveySearchResult()
            Get
                Return Me.SurveySearchResultDeletedListField
            End Get
            Set
                Me.SurveySearchResultDeletedListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other arrays, this is optional on input. A sender that omits it leaves it
        ''' Nothing, while a sender that writes an empty element produces a zero-length array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveySearchResultList() As SurveySearchResult()
            Get
                ' Returns the live array, so sorting it in place reorders the results this entity
                ' will serialize.
                Return Me.SurveySearchResultListField
            End Get
            Set
                Me.SurveySearchResultListField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WaitlistDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObj"& _ 
        "ects")>  _
    Partial Public Class WaitlistDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' XML element matching is case-sensitive and element names come verbatim from the property
        ''' names. The capital L in WaitListCriteria must therefore match the counterpart exactly,
        ''' even though the contract name spells Waitlist differently.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Holds WaitListCriteria items apart from WaitListCriteriaList. Both are written in full
        ''' on every serialization, so a large array here enlarges every message.
        ''' </summary>
        Private WaitListCriteriaDeletedListField() As WaitListCriteria
        
        Private WaitListCriteriaListField() As WaitListCriteria
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Named before ServiceMessages, SessionID and the two WaitListCriteria arrays, so this
        ''' element comes first on the wire.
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
        
        ''' <summary>
        ''' Optional on input like every data member here. A counterpart that never sends this
        ''' element leaves it Nothing rather than empty.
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
        
        ''' <summary>
        ''' WaitListCriteriaDeletedList sorts before WaitListCriteriaList because after the shared
        ''' prefix 'D' comes before 'L', so it is written first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WaitListCriteriaDeletedList() As WaitListCriteria()
            Get
                Return Me.WaitListCriteriaDeletedListField
            End Get
            Set
                Me.WaitListCriteriaDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WaitListCriteriaList() As WaitListCriteria()
            Get
                ' The reference returned here is the same one later passed to the serializer, so
                ' changes made after reading but before sending go out on the wire.
                Return Me.WaitListCriteriaListField
            End Get
            Set
                Me.WaitListCriteriaListField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SurveyReadonlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Busines"& _ 
        "sObjects")>  _
    Partial Public Class SurveyReadonlyDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Every property has a public setter, so instances of this class can be changed as freely
        ''' as the other entities. Nothing here enforces read-only use.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Uses the SurveyReadonly contract, not Survey, so these arrays cannot hold Survey
        ''' instances. The two types are unrelated in this class.
        ''' </summary>
        Private SurveyReadonlyDeletedListField() As SurveyReadonly
        
        Private SurveyReadonlyListField() As SurveyReadonly
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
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
        ''' Shares the ServiceMessages name and type with several other entities here, so code that
        ''' reads messages can treat them alike by property name but not by a common type.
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
        
        ''' <summary>
        ''' Ordinal order puts this after SessionID ('e' before 'u' at the second character) and
        ''' before SurveyReadonlyList ('D' before 'L').
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyReadonlyDeletedList() As SurveyReadonly()
            Get
                Return Me.SurveyReadonlyDeletedListField
            End Get
            Set
                Me.SurveyReadonlyDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyReadonlyList() As SurveyReadonly()
            Get
                ' Returns Nothing for an entity built in code that never set this property.
                ' Nothing defaults it to an empty array.
                Return Me.SurveyReadonlyListField
            End Get
            Set
                Me.SurveyReadonlyListField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SignaturePadDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessOb"& _ 
        "jects")>  _
    Partial Public Class SignaturePadDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Has the same six-member shape as the survey entities, but its contract name ties it to
        ''' SignaturePadPrompt elements alone.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Setting this to Nothing means the element is written as nil rather than left out,
        ''' because IsRequired and EmitDefaultValue are not specified and both keep their defaults.
        ''' </summary>
        Private SignaturePadPromptDeletedListField() As SignaturePadPrompt
        
        Private SignaturePadPromptListField() As SignaturePadPrompt
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default False. A new instance created in code is not disconnected until something sets
        ''' this.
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
        
        ''' <summary>
        ''' The last ServiceMessages assignment wins. The setter replaces the whole array rather
        ''' than merging with what was there.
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
        
        ''' <summary>
        ''' Each SignaturePadPrompt in the array is serialized in full by its own contract, so
        ''' object references shared between arrays are written once per occurrence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignaturePadPromptDeletedList() As SignaturePadPrompt()
            Get
                Return Me.SignaturePadPromptDeletedListField
            End Get
            Set
                Me.SignaturePadPromptDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignaturePadPromptList() As SignaturePadPrompt()
            Get
                ' Because this is the live array, a caller that keeps the result after handing the
                ' entity to another thread shares mutable state with it.
                Return Me.SignaturePadPromptListField
            End Get
            Set
                Me.SignaturePadPromptListField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RiskDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>  _
    Partial Public Class RiskDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' There is no ServiceMessages member, so a counterpart that sends one leaves it in
        ''' ExtensionData rather than failing the read.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' Comes second on the wire (after Disconnected) even though it is declared after it and
        ''' before SessionID, because only member names decide serialization order.
        ''' </summary>
        Private ParticipantRiskCodeDeletedListField() As ParticipantRiskCode
        
        Private ParticipantRiskCodeListField() As ParticipantRiskCode
        
        ''' <summary>
        ''' Declared last and still written last, because SessionID sorts after every other member
        ''' name in this class.
        ''' </summary>
        Private SessionIDField As System.Guid
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds only what was last assigned or read. Nothing in this class updates it based on the
        ''' lists or the session.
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
        Public Property ParticipantRiskCodeDeletedList() As ParticipantRiskCode()
            Get
                Return Me.ParticipantRiskCodeDeletedListField
            End Get
            Set
                Me.ParticipantRiskCodeDeletedListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ParticipantRiskCodeList sorts after ParticipantRiskCodeDeletedList, so on input the
        ''' deleted array is read first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParticipantRiskCodeList() As ParticipantRiskCode()
            Get
                Return Me.ParticipantRiskCodeListField
            End Get
            Set
                Me.ParticipantRiskCodeListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                ' Returns a copy of the Guid, because Guid is a value type. Changing the result
                ' does not affect this entity.
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ProgramParticipationDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Busi"& _ 
        "nessObjects")>  _
    Partial Public Class ProgramParticipationDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Carries an exception object in place of the Disconnected flag and service messages, so
        ''' callers of this entity check a different member for problems.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stays Nothing unless assigned or deserialized. System.Exception is serialized through
        ''' its ISerializable data, and a subclass instance put here is a type other than the
        ''' declared one, which the receiving serializer must recognise or the read fails.
        ''' </summary>
        Private EntityExceptionField As System.Exception
        
        Private ProgramTypeDeletedListField() As ProgramType
        
        Private ProgramTypeListField() As ProgramType
        
        Private SessionIDField As System.Guid
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wire order is EntityException, ProgramTypeDeletedList, ProgramTypeList, SessionID.
        ''' EntityException comes first because 'E' sorts before 'P' and 'S'.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                ' Callers should test for Nothing before reading Message or InnerException from
                ' the result.
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProgramTypeDeletedList() As ProgramType()
            Get
                Return Me.ProgramTypeDeletedListField
            End Get
            Set
                Me.ProgramTypeDeletedListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Both ProgramType arrays share one element contract, so adding a data member to
        ''' ProgramType changes what each of them carries.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProgramTypeList() As ProgramType()
            Get
                Return Me.ProgramTypeListField
            End Get
            Set
                Me.ProgramTypeListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                ' SessionID is a value type and is always present, unlike the arrays and the
                ' exception, which can each be Nothing.
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OrganizationDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObje"& _ 
        "cts")>  _
    Partial Public Class OrganizationDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Has the same member set as ProgramParticipationDatasetEntity, with Organization elements
        ''' and its own contract name.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Storing an exception whose object graph holds types that cannot be serialized makes the
        ''' whole entity fail to serialize, not just this member.
        ''' </summary>
        Private EntityExceptionField As System.Exception
        
        Private OrganizationDeletedListField() As Organization
        
        Private OrganizationListField() As Organization
        
        Private SessionIDField As System.Guid
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' OrganizationDeletedList is written before OrganizationList, as 'D' sorts before 'L'.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrganizationDeletedList() As Organization()
            Get
                Return Me.OrganizationDeletedListField
            End Get
            Set
                Me.OrganizationDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrganizationList() As Organization()
            Get
                ' Returns Nothing when the element was absent on input. An empty element gives a
                ' zero-length array, which loops over nothing without a check.
                Return Me.OrganizationListField
            End Get
            Set
                Me.OrganizationListField = value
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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OrganizationReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Bus"& _ 
        "inessObjects")>  _
    Partial Public Class OrganizationReadOnlyDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Unlike OrganizationDatasetEntity, this class has a Disconnected flag and no
        ''' EntityException, so the two contracts are not interchangeable.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' Uses OrganizationReadOnly elements, not Organization, so converting between this entity
        ''' and OrganizationDatasetEntity needs per-item mapping code.
        ''' </summary>
        Private OrganizationReadOnlyDeletedListField() As OrganizationReadOnly
        
        Private OrganizationReadOnlyListField() As OrganizationReadOnly
        
        Private SessionIDField As System.Guid
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Named before the OrganizationReadOnly arrays and SessionID, so this flag is the first
        ''' element written.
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
        Public Property OrganizationReadOnlyDeletedList() As OrganizationReadOnly()
            Get
                Return Me.OrganizationReadOnlyDeletedListField
            End Get
            Set
                Me.OrganizationReadOnlyDeletedListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Position on the wire is after OrganizationReadOnlyDeletedList and before SessionID.
        ''' Renaming it could change both.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrganizationReadOnlyList() As OrganizationReadOnly()
            Get
                Return Me.OrganizationReadOnlyListField
            End Get
            Set
                Me.OrganizationReadOnlyListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                ' Nothing here ties the SessionID value to the arrays; any Guid is accepted.
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GrowthDataDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObje"& _ 
        "cts")>  _
    Partial Public Class GrowthDataDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Carries GrowthData arrays with EntityException as its error member, the same shape as
        ''' the organization and program entities.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Held by reference. Assigning the same exception to two entities shares one object
        ''' between them.
        ''' </summary>
        Private EntityExceptionField As System.Exception
        
        Private GrowthDataDeletedListField() As GrowthData
        
        Private GrowthDataListField() As GrowthData
        
        Private SessionIDField As System.Guid
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' GrowthDataDeletedList is written before GrowthDataList ('D' before 'L'), and both come
        ''' after EntityException.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GrowthDataDeletedList() As GrowthData()
            Get
                Return Me.GrowthDataDeletedListField
            End Get
            Set
                Me.GrowthDataDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GrowthDataList() As GrowthData()
            Get
                ' The array returned is the one the serializer will write, so filtering it means
                ' assigning a new array through the setter.
                Return Me.GrowthDataListField
            End Get
            Set
                Me.GrowthDataListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SessionID sorts last because 'S' follows 'E' and 'G'.
        ''' </summary>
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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="NutritionEdTopicsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Busines"& _ 
        "sObjects")>  _
    Partial Public Class NutritionEdTopicsDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' The contract name NutritionEdTopicsDatasetEntity is fixed in the attribute, so renaming
        ''' the class would not change it. Member element names still come from the property names
        ''' below.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Like the other EntityException members, a value stays here until something overwrites
        ''' it. The setter does not clear it on its own.
        ''' </summary>
        Private EntityExceptionField As System.Exception
        
        Private NutritionEducationTopicDeletedListField() As NutritionEducationTopic
        
        Private NutritionEducationTopicListField() As NutritionEducationTopic
        
        Private SessionIDField As System.Guid
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds NutritionEducationTopic items separately from the list, so a receiver must read
        ''' both arrays to see everything the message carries.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NutritionEducationTopicDeletedList() As NutritionEducationTopic()
            Get
                Return Me.NutritionEducationTopicDeletedListField
            End Get
            Set
                Me.NutritionEducationTopicDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NutritionEducationTopicList() As NutritionEducationTopic()
            Get
                ' Returns Nothing until the list is assigned or deserialized.
                Return Me.NutritionEducationTopicListField
            End Get
            Set
                Me.NutritionEducationTopicListField = value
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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="NutritionEducationTitlesDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
        "usinessObjects")>  _
    Partial Public Class NutritionEducationTitlesDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Its contract name refers to titles, while its arrays hold NutritionEdClass items. Only
        ''' the attribute's Name and the property names decide the wire format, whatever the class
        ''' name suggests.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Sorts first, ahead of NutritionEdClassDeletedList, NutritionEdClassList and SessionID.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        Private NutritionEdClassDeletedListField() As NutritionEdClass
        
        Private NutritionEdClassListField() As NutritionEdClass
        
        Private SessionIDField As System.Guid
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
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
        ''' NutritionEdClassDeletedList comes before NutritionEdClassList, since 'D' sorts before
        ''' 'L'.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NutritionEdClassDeletedList() As NutritionEdClass()
            Get
                Return Me.NutritionEdClassDeletedListField
            End Get
            Set
                Me.NutritionEdClassDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NutritionEdClassList() As NutritionEdClass()
            Get
                ' Gives back the live array. Element changes through the result show up when this
                ' entity is next serialized.
                Return Me.NutritionEdClassListField
            End Get
            Set
                Me.NutritionEdClassListField = value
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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="IncomeGuidelinesDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessOb"& _ 
        "jects")>  _
    Partial Public Class IncomeGuidelinesDatasetEntity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Has the widest member set of these entities: Disconnected, both IncomeGuideline arrays,
        ''' ServiceMessages and SessionID. It has no EntityException.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' Written after Disconnected and before IncomeGuidelineList, in ordinal name order.
        ''' </summary>
        Private IncomeGuidelineDeletedListField() As IncomeGuideline
        
        Private IncomeGuidelineListField() As IncomeGuideline
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wire order is Disconnected, IncomeGuidelineDeletedList, IncomeGuidelineList,
        ''' ServiceMessages, SessionID. 'D' comes before 'I', and ServiceMessages comes before
        ''' SessionID because 'r' sorts before 's'.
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
        Public Property IncomeGuidelineDeletedList() As IncomeGuideline()
            Get
                Return Me.IncomeGuidelineDeletedListField
            End Get
            Set
                Me.IncomeGuidelineDeletedListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The IncomeGuideline contract governs each element. A change to that contract alters both
        ''' arrays in this entity at once.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IncomeGuidelineList() As IncomeGuideline()
            Get
                Return Me.IncomeGuidelineListField
            End Get
            Set
                Me.IncomeGuidelineListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Placed after the IncomeGuideline arrays on the wire because 'S' sorts after 'I', no
        ''' matter where it is declared.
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
                ' Returns the stored Guid by value, so the result cannot be used to change this
                ' entity.
                Return Me.SessionIDField
            End Get
            Set
                ' Overwrites any SessionID read from a message. No earlier value is kept.
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
End Namespace
