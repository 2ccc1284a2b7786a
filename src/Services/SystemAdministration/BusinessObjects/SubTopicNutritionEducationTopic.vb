' SubTopicNutritionEducationTopic is the top of a three-level data contract tree: it holds arrays
' of NutritionEducationSubTopic, and each of those holds arrays of
' NutritionEducationCounselingPoint. Serializing one topic therefore writes every subtopic and
' point reachable through its lists. Alongside the lists it carries five Boolean flags, a display
' sequence byte, a name, a status and insert and modify stamps. Properties only read and write
' fields, so any rule that ties the flags together or orders the lists lives outside this class.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
<Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="SubTopicNutritionEducationTopic", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
    "usinessObjects")>  _
Public Class SubTopicNutritionEducationTopic
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
    
    ''' <summary>
    ''' The five flags BreastfeedingIn, ChildIn, InfantIn, NotBreastfeedingIn and PregnantIn are
    ''' independent. Nothing stops BreastfeedingIn and NotBreastfeedingIn from both being True, or
    ''' all five from being False.
    ''' </summary>
    Private BreastfeedingInField As Boolean
    
    Private ChildInField As Boolean
    
    ''' <summary>
    ''' DisplaySeqNr is a Byte limited to 0 through 255, and nothing here keeps its values distinct
    ''' among topics.
    ''' </summary>
    Private DisplaySeqNrField As Byte
    
    Private IDField As System.Guid
    
    Private InfantInField As Boolean
    
    Private InsertDtField As Date
    
    ''' <summary>
    ''' InsertStfpID and ModifyStfpID are plain Guids with no lookup or check in this class.
    ''' </summary>
    Private InsertStfpIDField As System.Guid
    
    ''' <summary>
    ''' ModifyDt is non-nullable, so a topic that was never modified still holds a Date,
    ''' Date.MinValue by default, rather than Nothing.
    ''' </summary>
    Private ModifyDtField As Date
    
    Private ModifyStfpIDField As System.Guid
    
    Private NameField As String
    
    ''' <summary>
    ''' Each flag is non-nullable, so one omitted from a message reads False and cannot be told
    ''' apart from an explicit False.
    ''' </summary>
    Private NotBreastfeedingInField As Boolean
    
    ''' <summary>
    ''' Deserialization fills these arrays with new objects, so the whole subtree is rebuilt each
    ''' time; the setter keeps whatever array reference it is given, without copying.
    ''' </summary>
    Private NutritionEducationSubTopicDeletedListField() As NutritionEducationSubTopic
    
    ''' <summary>
    ''' Nesting multiplies message size: a topic with 10 subtopics of 20 points each writes 200
    ''' point elements in the NutritionEducationCounselingPointList arrays alone.
    ''' </summary>
    Private NutritionEducationSubTopicListField() As NutritionEducationSubTopic
    
    Private PregnantInField As Boolean
    
    Private StatusField As String
    
    ''' <summary>
    ''' With no Order on DataMemberAttribute the members are written alphabetically, from
    ''' BreastfeedingIn first to Status last, which matches the field order in this class.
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
    Public Property ChildIn() As Boolean
        Get
            Return Me.ChildInField
        End Get
        Set
            Me.ChildInField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DisplaySeqNr() As Byte
        Get
            Return Me.DisplaySeqNrField
        End Get
        Set
            Me.DisplaySeqNrField = value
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
    Public Property Name() As String
        Get
            Return Me.NameField
        End Get
        Set
            Me.NameField = value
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
    Public Property NutritionEducationSubTopicDeletedList() As NutritionEducationSubTopic()
        Get
            Return Me.NutritionEducationSubTopicDeletedListField
        End Get
        Set
            Me.NutritionEducationSubTopicDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property NutritionEducationSubTopicList() As NutritionEducationSubTopic()
        Get
            Return Me.NutritionEducationSubTopicListField
        End Get
        Set
            Me.NutritionEducationSubTopicListField = value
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Status() As String
        Get
            Return Me.StatusField
        End Get
        Set
            Me.StatusField = value
        End Set
    End Property
End Class
End Namespace
