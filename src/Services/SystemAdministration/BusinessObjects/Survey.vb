' Survey is a data contract for a survey record that holds its questions in QuestionList and
' QuestionDeletedList, and each Question holds its own Answer arrays. One Survey thus serializes
' as a tree of survey, questions and answers. Unlike the audit fields, BeginDt and EndDt are
' nullable DateTimeOffset values, and Cln_ID and LA_ID are nullable Guids, so any of them may be
' absent. The class keeps no totals in step: NbrRespondents is stored as given and never computed
' from the questions.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
<Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="Survey", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
    "usinessObjects")>  _
Public Class Survey
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
    
    ''' <summary>
    ''' DateTimeOffset keeps the offset with the instant, and DataContractSerializer writes it as a
    ''' UTC DateTime plus OffsetMinutes. The offset therefore round-trips, unlike InsertDt and
    ''' ModifyDt, which are plain Date values.
    ''' </summary>
    Private BeginDtField As System.Nullable(Of System.DateTimeOffset)
    
    ''' <summary>
    ''' Cln_ID and LA_ID are independent nullable Guids; both, one or neither may have a value, and
    ''' nothing here chooses between them.
    ''' </summary>
    Private Cln_IDField As System.Nullable(Of System.Guid)
    
    ''' <summary>
    ''' Nothing checks that EndDt falls after BeginDt or that either one is set; a Survey whose
    ''' EndDt precedes its BeginDt is stored and serialized as is.
    ''' </summary>
    Private EndDtField As System.Nullable(Of System.DateTimeOffset)
    
    Private IDField As System.Guid
    
    Private InsertDtField As Date
    
    Private InsertStfpIDField As System.Guid
    
    Private LA_IDField As System.Nullable(Of System.Guid)
    
    Private ModifyDtField As Date
    
    Private ModifyStfpIDField As System.Guid
    
    ''' <summary>
    ''' NbrRespondents may have no value, and reading .Value without checking HasValue throws
    ''' InvalidOperationException.
    ''' </summary>
    Private NbrRespondentsField As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' QuestionDeletedList and QuestionList may each be Nothing after deserialization when the
    ''' message omits them, so iterate only after a Nothing check.
    ''' </summary>
    Private QuestionDeletedListField() As Question
    
    Private QuestionListField() As Question
    
    Private StatusField As String
    
    ''' <summary>
    ''' TitleDc is an unvalidated string that may be Nothing.
    ''' </summary>
    Private TitleDcField As String
    
    ''' <summary>
    ''' With no Order given, the serializer writes BeginDt, Cln_ID, EndDt and the rest in
    ''' alphabetical order, after any data members of the base type.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BeginDt() As System.Nullable(Of System.DateTimeOffset)
        Get
            Return Me.BeginDtField
        End Get
        Set
            Me.BeginDtField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Cln_ID() As System.Nullable(Of System.Guid)
        Get
            Return Me.Cln_IDField
        End Get
        Set
            Me.Cln_IDField = value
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
    Public Property NbrRespondents() As System.Nullable(Of Integer)
        Get
            Return Me.NbrRespondentsField
        End Get
        Set
            Me.NbrRespondentsField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property QuestionDeletedList() As Question()
        Get
            Return Me.QuestionDeletedListField
        End Get
        Set
            Me.QuestionDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property QuestionList() As Question()
        Get
            Return Me.QuestionListField
        End Get
        Set
            Me.QuestionListField = value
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TitleDc() As String
        Get
            Return Me.TitleDcField
        End Get
        Set
            Me.TitleDcField = value
        End Set
    End Property
End Class
End Namespace
