' WaitListCriteria is a data contract for one set of wait-list criteria. It holds five category
' flags and seven numbered priority flags, a child age code, an optional income level and an
' optional LA_ID Guid, plus effective, end and recorded dates. Every property only stores and
' returns its field, so no flag, range or date rule is enforced here, and the class holds no
' collections. Code that evaluates these criteria must interpret each flag and nullable value
' itself.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
<Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="WaitListCriteria", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
    "usinessObjects")>  _
Public Class WaitListCriteria
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
    
    ''' <summary>
    ''' The five category flags share names with the Booleans on SubTopicNutritionEducationTopic but
    ''' are separate fields. No rule here prevents contradictory combinations such as
    ''' BreastfeedingIn and NotBreastfeedingIn both True.
    ''' </summary>
    Private BreastfeedingInField As Boolean
    
    ''' <summary>
    ''' ChildAgeCd is a free string with no list of allowed codes in this class, and it may be
    ''' Nothing.
    ''' </summary>
    Private ChildAgeCdField As String
    
    Private ChildInField As Boolean
    
    ''' <summary>
    ''' EffectiveDt and RecordedDt are non-nullable DateTimeOffset values, so they always carry an
    ''' instant and an offset, DateTimeOffset.MinValue when never set. EndDt, by contrast, may be
    ''' empty.
    ''' </summary>
    Private EffectiveDtField As System.DateTimeOffset
    
    ''' <summary>
    ''' Nothing checks that EndDt, when it has a value, is later than EffectiveDt; an empty EndDt is
    ''' stored as no value rather than as some far-off date.
    ''' </summary>
    Private EndDtField As System.Nullable(Of System.DateTimeOffset)
    
    Private IDField As System.Guid
    
    ''' <summary>
    ''' IncomeLevelNr is a nullable Short: no value is distinct from 0, and a set value may be
    ''' anything from -32768 to 32767, with no narrower check here.
    ''' </summary>
    Private IncomeLevelNrField As System.Nullable(Of Short)
    
    Private InfantInField As Boolean
    
    ''' <summary>
    ''' InsertDt and ModifyDt are plain Date values without an offset, unlike the DateTimeOffset
    ''' criteria dates.
    ''' </summary>
    Private InsertDtField As Date
    
    Private InsertStfpIDField As System.Guid
    
    ''' <summary>
    ''' LA_ID may have no value, and nothing in the class ties that case to any other member.
    ''' </summary>
    Private LA_IDField As System.Nullable(Of System.Guid)
    
    Private ModifyDtField As Date
    
    Private ModifyStfpIDField As System.Guid
    
    Private NotBreastfeedingInField As Boolean
    
    Private PregnantInField As Boolean
    
    ''' <summary>
    ''' Priority1In through Priority7In are seven independent flags rather than one number, so any
    ''' subset can be set at once, including none or all seven. For example, Priority1In and
    ''' Priority4In True with the rest False is a valid state here.
    ''' </summary>
    Private Priority1InField As Boolean
    
    Private Priority2InField As Boolean
    
    Private Priority3InField As Boolean
    
    Private Priority4InField As Boolean
    
    Private Priority5InField As Boolean
    
    Private Priority6InField As Boolean
    
    ''' <summary>
    ''' Adding an eighth priority needs a new field and property. Its DataMemberAttribute alone puts
    ''' it on the wire, sorted after Priority7In and before RecordedDt.
    ''' </summary>
    Private Priority7InField As Boolean
    
    ''' <summary>
    ''' RecordedDt is independent of InsertDt: one is a DateTimeOffset with its offset, the other a
    ''' plain Date, and neither is set from the other.
    ''' </summary>
    Private RecordedDtField As System.DateTimeOffset
    
    ''' <summary>
    ''' Non-nullable Booleans default to False, so a message that omits BreastfeedingIn yields the
    ''' same value as one that sends False.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BreastfeedingIn() As Boolean
        Get
            Return Me.BreastfeedingInField
        End Get
        Set
            Me.BreastfeedingInField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ChildAgeCd() As String
        Get
            Return Me.ChildAgeCdField
        End Get
        Set
            Me.ChildAgeCdField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ChildIn() As Boolean
        Get
            Return Me.ChildInField
        End Get
        Set
            Me.ChildInField = value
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
    Public Property EndDt() As System.Nullable(Of System.DateTimeOffset)
        Get
            Return Me.EndDtField
        End Get
        Set
            Me.EndDtField = value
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
    Public Property IncomeLevelNr() As System.Nullable(Of Short)
        Get
            Return Me.IncomeLevelNrField
        End Get
        Set
            Me.IncomeLevelNrField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property InfantIn() As Boolean
        Get
            Return Me.InfantInField
        End Get
        Set
            Me.InfantInField = value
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
    Public Property LA_ID() As System.Nullable(Of System.Guid)
        Get
            Return Me.LA_IDField
        End Get
        Set
            Me.LA_IDField = value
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
    Public Property NotBreastfeedingIn() As Boolean
        Get
            Return Me.NotBreastfeedingInField
        End Get
        Set
            Me.NotBreastfeedingInField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PregnantIn() As Boolean
        Get
            Return Me.PregnantInField
        End Get
        Set
            Me.PregnantInField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Members are written in alphabetical order, which places the Priority flags between
    ''' PregnantIn and RecordedDt.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Priority1In() As Boolean
        Get
            Return Me.Priority1InField
        End Get
        Set
            Me.Priority1InField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Priority2In() As Boolean
        Get
            Return Me.Priority2InField
        End Get
        Set
            Me.Priority2InField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Priority3In() As Boolean
        Get
            Return Me.Priority3InField
        End Get
        Set
            Me.Priority3InField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Priority4In() As Boolean
        Get
            Return Me.Priority4InField
        End Get
        Set
            Me.Priority4InField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Priority5In() As Boolean
        Get
            Return Me.Priority5InField
        End Get
        Set
            Me.Priority5InField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Priority6In() As Boolean
        Get
            Return Me.Priority6InField
        End Get
        Set
            Me.Priority6InField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Priority7In() As Boolean
        Get
            Return Me.Priority7InField
        End Get
        Set
            Me.Priority7InField = value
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
End Class
End Namespace
