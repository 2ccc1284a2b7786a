' Question is a data contract for one question record that carries its answers as two Answer
' arrays, AnswerList and AnswerDeletedList, so a question and its answers serialize together.
' Survey in turn holds arrays of Question, so a whole survey with its questions and answers can
' travel as one object graph. Every property is a bare read and write of its backing field.
' Counts, flags and the Sur_ID Guid are stored exactly as given and never recomputed from the
' arrays.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
<Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="Question", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
    "usinessObjects")>  _
Public Class Question
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
    
    ''' <summary>
    ''' The two Answer arrays are independent and either may be Nothing. Because no Order is given,
    ''' the serializer writes AnswerDeletedList before AnswerList in alphabetical order.
    ''' </summary>
    Private AnswerDeletedListField() As Answer
    
    Private AnswerListField() As Answer
    
    Private DescriptionField As String
    
    Private IDField As System.Guid
    
    Private InsertDtField As Date
    
    Private InsertStfpIDField As System.Guid
    
    Private ModifyDtField As Date
    
    Private ModifyStfpIDField As System.Guid
    
    ''' <summary>
    ''' Short caps QuestionNr at 32767, and nothing here keeps question numbers unique or
    ''' consecutive.
    ''' </summary>
    Private QuestionNrField As Short
    
    ''' <summary>
    ''' RespondentsNumber is not derived from AnswerList or from any Answer.NbrResponses; it holds
    ''' whatever the caller or the message set, or no value at all.
    ''' </summary>
    Private RespondentsNumberField As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' A three-state flag, True, False or no value; code testing it must decide how the empty case
    ''' counts, since .Value throws when HasValue is False.
    ''' </summary>
    Private SingleAnsInField As System.Nullable(Of Boolean)
    
    Private StatusField As String
    
    ''' <summary>
    ''' Sur_ID is a plain Guid with no check against any Survey.ID.
    ''' </summary>
    Private Sur_IDField As System.Guid
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property AnswerDeletedList() As Answer()
        Get
            Return Me.AnswerDeletedListField
        End Get
        Set
            Me.AnswerDeletedListField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Setting AnswerList keeps the caller's array itself, so replacing an element of that array
    ''' afterwards also changes what this Question serializes.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property AnswerList() As Answer()
        Get
            Return Me.AnswerListField
        End Get
        Set
            Me.AnswerListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Description() As String
        Get
            Return Me.DescriptionField
        End Get
        Set
            Me.DescriptionField = value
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
    Public Property QuestionNr() As Short
        Get
            Return Me.QuestionNrField
        End Get
        Set
            Me.QuestionNrField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property RespondentsNumber() As System.Nullable(Of Integer)
        Get
            Return Me.RespondentsNumberField
        End Get
        Set
            Me.RespondentsNumberField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SingleAnsIn() As System.Nullable(Of Boolean)
        Get
            Return Me.SingleAnsInField
        End Get
        Set
            Me.SingleAnsInField = value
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
    Public Property Sur_ID() As System.Guid
        Get
            Return Me.Sur_IDField
        End Get
        Set
            Me.Sur_IDField = value
        End Set
    End Property
End Class
End Namespace
