' Defines five serializable record types that share the WICBusinessObject base and one contract
' namespace. They are a two-string template record, a vendor factors record, a signature pad
' prompt record that stores each date three ways, and a card reader text record in a full form and
' a read-only form. Each property only reads or writes its own backing field, with no checks,
' defaults or derived values, so a receiver sees exactly what the sender assigned.
' CardReaderTextReadOnly has every member of CardReaderText except the insert and modify stamps,
' and nothing here copies one into the other.
Imports System
Imports System.Runtime
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' The wire name comes from the Name argument, not the class. Renaming the VB class leaves the
    ''' contract unchanged, while editing Name breaks compatibility with peers that still use the
    ''' old name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UIOutputTemplateReadOnly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class UIOutputTemplateReadOnly
        Inherits WICBusinessObject
        
        ''' <summary>
        ''' Both strings default to Nothing and are still serialized when Nothing, as nil elements.
        ''' There is no length or format limit on either.
        ''' </summary>
        Private CSListingCdField As String
        
        Private NameField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CSListingCd() As String
            Get
                Return Me.CSListingCdField
            End Get
            Set
                Me.CSListingCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                Me.NameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Mixes Nullable and plain members. NumOfRegisters, PG_ID and SqFootage can carry Nothing. ID,
    ''' Vend_ID, RecordedDt and the two Boolean flags always hold a value, defaulting to Guid.Empty,
    ''' the minimum Date and False when the sender leaves them unset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VendorPGFactors", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class VendorPGFactors
        Inherits WICBusinessObject
        
        ''' <summary>
        ''' GeographicCd, PGStoreTypeCd and StructureCd are free strings. Any text, including
        ''' Nothing, is stored and serialized as given.
        ''' </summary>
        Private GeographicCdField As String
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' Nullable Byte, so Nothing means no count was supplied, and a present value must fit 0 to
        ''' 255. Converting 300 with CByte throws OverflowException before the setter is reached.
        ''' </summary>
        Private NumOfRegistersField As System.Nullable(Of Byte)
        
        Private PGStoreTypeCdField As String
        
        ''' <summary>
        ''' Unlike Vend_ID, a missing PG_ID is Nothing rather than Guid.Empty. Reading .Value when
        ''' HasValue is False throws InvalidOperationException, so check HasValue first.
        ''' </summary>
        Private PG_IDField As System.Nullable(Of System.Guid)
        
        ''' <summary>
        ''' PharmacyIn and the flag below are plain Booleans, so a flag the sender never set arrives
        ''' as False, the same as a deliberate False.
        ''' </summary>
        Private PharmacyInField As Boolean
        
        Private RecordedDtField As Date
        
        ''' <summary>
        ''' SqFootage of Nothing is distinct from 0, so a receiver can tell an unknown size from a
        ''' size of zero.
        ''' </summary>
        Private SqFootageField As System.Nullable(Of Integer)
        
        Private StructureCdField As String
        
        Private Vend_IDField As System.Guid
        
        ''' <summary>
        ''' The field and property names start with an underscore because a VB identifier cannot
        ''' begin with a digit.
        ''' </summary>
        Private _50PercentInField As Boolean
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GeographicCd() As String
            Get
                Return Me.GeographicCdField
            End Get
            Set
                Me.GeographicCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumOfRegisters() As System.Nullable(Of Byte)
            Get
                Return Me.NumOfRegistersField
            End Get
            Set
                Me.NumOfRegistersField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PGStoreTypeCd() As String
            Get
                Return Me.PGStoreTypeCdField
            End Get
            Set
                Me.PGStoreTypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PG_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.PG_IDField
            End Get
            Set
                Me.PG_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PharmacyIn() As Boolean
            Get
                Return Me.PharmacyInField
            End Get
            Set
                Me.PharmacyInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecordedDt() As Date
            Get
                Return Me.RecordedDtField
            End Get
            Set
                Me.RecordedDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SqFootage() As System.Nullable(Of Integer)
            Get
                Return Me.SqFootageField
            End Get
            Set
                Me.SqFootageField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StructureCd() As String
            Get
                Return Me.StructureCdField
            End Get
            Set
                Me.StructureCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Vend_ID() As System.Guid
            Get
                Return Me.Vend_IDField
            End Get
            Set
                Me.Vend_IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Name sets the contract member name to 50PercentIn, independent of the property name. The
        ''' serializer orders unordered members by name, and a digit sorts before any letter. This
        ''' member is therefore written first among this class's members, even though it is declared
        ''' last.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Name:="50PercentIn")>  _
        Public Property _50PercentIn() As Boolean
            Get
                Return Me._50PercentInField
            End Get
            Set
                Me._50PercentInField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Each date appears three times: as a DateTimeOffset, as an AsSaved DateTimeOffset and as a
    ''' plain Date, each in its own field. Setting EffectiveDt does not update EffectiveDtAsSaved or
    ''' EffectiveDtDate, so the sender must fill all three consistently.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SignaturePadPromptReadonly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class SignaturePadPromptReadonly
        Inherits WICBusinessObject
        
        Private DisplayTextField As String
        
        ''' <summary>
        ''' DateTimeOffset keeps the offset together with the instant. An unset value reads as the
        ''' type's minimum value with a zero offset, not Nothing.
        ''' </summary>
        Private EffectiveDtField As System.DateTimeOffset
        
        Private EffectiveDtAsSavedField As System.DateTimeOffset
        
        ''' <summary>
        ''' A Date carries no offset. If it is filled from a DateTimeOffset, choosing the local
        ''' clock time or UTC can change the day. For example, 23:30 at -05:00 is 04:30 on the next
        ''' day in UTC.
        ''' </summary>
        Private EffectiveDtDateField As Date
        
        ''' <summary>
        ''' Unlike the effective and recorded dates, all three end-date fields are Nullable. Any of
        ''' them can be Nothing independently of the others, because each is set on its own.
        ''' </summary>
        Private EndDtField As System.Nullable(Of System.DateTimeOffset)
        
        Private EndDtAsSavedField As System.Nullable(Of System.DateTimeOffset)
        
        Private EndDtDateField As System.Nullable(Of Date)
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' OutputLanguageCd and SignatureTypeCd are unrestricted strings. Nothing in this class
        ''' limits which codes may be sent.
        ''' </summary>
        Private OutputLanguageCdField As String
        
        Private RecordedDtField As System.DateTimeOffset
        
        Private RecordedDtAsSavedField As System.DateTimeOffset
        
        Private RecordedDtDateField As Date
        
        Private SignatureTypeCdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplayText() As String
            Get
                Return Me.DisplayTextField
            End Get
            Set
                Me.DisplayTextField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EffectiveDt() As System.DateTimeOffset
            Get
                Return Me.EffectiveDtField
            End Get
            Set
                Me.EffectiveDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EffectiveDtAsSaved() As System.DateTimeOffset
            Get
                Return Me.EffectiveDtAsSavedField
            End Get
            Set
                Me.EffectiveDtAsSavedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EffectiveDtDate() As Date
            Get
                Return Me.EffectiveDtDateField
            End Get
            Set
                Me.EffectiveDtDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EndDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.EndDtField
            End Get
            Set
                Me.EndDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EndDtAsSaved() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.EndDtAsSavedField
            End Get
            Set
                Me.EndDtAsSavedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EndDtDate() As System.Nullable(Of Date)
            Get
                Return Me.EndDtDateField
            End Get
            Set
                Me.EndDtDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OutputLanguageCd() As String
            Get
                Return Me.OutputLanguageCdField
            End Get
            Set
                Me.OutputLanguageCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecordedDt() As System.DateTimeOffset
            Get
                Return Me.RecordedDtField
            End Get
            Set
                Me.RecordedDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecordedDtAsSaved() As System.DateTimeOffset
            Get
                Return Me.RecordedDtAsSavedField
            End Get
            Set
                Me.RecordedDtAsSavedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecordedDtDate() As Date
            Get
                Return Me.RecordedDtDateField
            End Get
            Set
                Me.RecordedDtDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignatureTypeCd() As String
            Get
                Return Me.SignatureTypeCdField
            End Get
            Set
                Me.SignatureTypeCdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Full form of the card reader text record. The four lines are separate string fields rather
    ''' than an array, so each is set and read through its own property, and any of them can be
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CardReaderText", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class CardReaderText
        Inherits WICBusinessObject
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' Members are serialized sorted by name, so the lines go out as Four, One, Three, Two
        ''' rather than in reading order. A peer that reads by element position must expect that
        ''' order.
        ''' </summary>
        Private LineFourTextField As String
        
        Private LineOneTextField As String
        
        Private LineThreeTextField As String
        
        Private LineTwoTextField As String
        
        ''' <summary>
        ''' ModifyDt and ModifyStfpID are plain value types. A record that was never modified still
        ''' carries the minimum Date and Guid.Empty here unless the sender assigns them.
        ''' </summary>
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        Private OutputLanguageCdField As String
        
        Private TypeField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LineFourText() As String
            Get
                Return Me.LineFourTextField
            End Get
            Set
                Me.LineFourTextField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LineOneText() As String
            Get
                Return Me.LineOneTextField
            End Get
            Set
                Me.LineOneTextField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LineThreeText() As String
            Get
                Return Me.LineThreeTextField
            End Get
            Set
                Me.LineThreeTextField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LineTwoText() As String
            Get
                Return Me.LineTwoTextField
            End Get
            Set
                Me.LineTwoTextField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set
                Me.ModifyStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OutputLanguageCd() As String
            Get
                Return Me.OutputLanguageCdField
            End Get
            Set
                Me.OutputLanguageCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Type() As String
            Get
                Return Me.TypeField
            End Get
            Set
                Me.TypeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the same ID, lines, language code and Type as CardReaderText under its own contract
    ''' name, so a message for one cannot be read as the other. It has no stamp members, so copying
    ''' from CardReaderText drops InsertDt, InsertStfpID, ModifyDt and ModifyStfpID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CardReaderTextReadOnly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class CardReaderTextReadOnly
        Inherits WICBusinessObject
        
        ''' <summary>
        ''' ID is the only value-type member here and reads as Guid.Empty when unset. Every other
        ''' member is a string defaulting to Nothing.
        ''' </summary>
        Private IDField As System.Guid
        
        ''' <summary>
        ''' The four line strings are written in name order here as well: Four, One, Three, Two.
        ''' </summary>
        Private LineFourTextField As String
        
        Private LineOneTextField As String
        
        Private LineThreeTextField As String
        
        Private LineTwoTextField As String
        
        Private OutputLanguageCdField As String
        
        Private TypeField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LineFourText() As String
            Get
                Return Me.LineFourTextField
            End Get
            Set
                Me.LineFourTextField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LineOneText() As String
            Get
                Return Me.LineOneTextField
            End Get
            Set
                Me.LineOneTextField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LineThreeText() As String
            Get
                Return Me.LineThreeTextField
            End Get
            Set
                Me.LineThreeTextField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LineTwoText() As String
            Get
                Return Me.LineTwoTextField
            End Get
            Set
                Me.LineTwoTextField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OutputLanguageCd() As String
            Get
                Return Me.OutputLanguageCdField
            End Get
            Set
                Me.OutputLanguageCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Type() As String
            Get
                Return Me.TypeField
            End Get
            Set
                Me.TypeField = value
            End Set
        End Property
    End Class
    
End Namespace
