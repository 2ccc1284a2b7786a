' Answer carries one answer record across the service boundary as a data contract whose properties
' simply read and write private fields, with no validation or defaults. Question holds arrays of
' Answer, so instances are serialized nested inside a Question. Any data members of the base
' WICBusinessObject come first, and then these members in alphabetical order of property name.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' Name and Namespace here set the wire contract. Renaming the class changes nothing on the wire,
''' but editing either string breaks peers that expect the current contract. The namespace literal
''' is one string joined by &amp; across the line break. DebuggerStepThrough makes the debugger skip
''' these accessors.
''' </summary>
<Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="Answer", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
    "usinessObjects")>  _
Public Class Answer
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
    
    Private AnswerDcField As String
    
    ''' <summary>
    ''' Short bounds AnswerNr to -32768 through 32767; under Option Strict an Integer needs an
    ''' explicit CShort, and CShort(40000) throws OverflowException.
    ''' </summary>
    Private AnswerNrField As Short
    
    Private IDField As System.Guid
    
    Private InsertDtField As Date
    
    Private InsertStfpIDField As System.Guid
    
    ''' <summary>
    ''' Nullable, so a message may leave the count out and HasValue is False; reading .Value then
    ''' throws InvalidOperationException, so check HasValue or use GetValueOrDefault.
    ''' </summary>
    Private NbrResponsesField As System.Nullable(Of Integer)
    
    Private Qst_IDField As System.Guid
    
    Private StatusField As String
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property AnswerDc() As String
        Get
            Return Me.AnswerDcField
        End Get
        Set
            Me.AnswerDcField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property AnswerNr() As Short
        Get
            Return Me.AnswerNrField
        End Get
        Set
            Me.AnswerNrField = value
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
    Public Property NbrResponses() As System.Nullable(Of Integer)
        Get
            Return Me.NbrResponsesField
        End Get
        Set
            Me.NbrResponsesField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Qst_ID() As System.Guid
        Get
            Return Me.Qst_IDField
        End Get
        Set
            Me.Qst_IDField = value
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
