' NutritionEducationSubTopic is a data contract for a subtopic record that also carries its
' counseling points as two arrays of NutritionEducationCounselingPoint, a main list and a deleted
' list, so a subtopic and its children move in one message. The class never fills, filters or
' compares these arrays; whatever the split means is applied by the code that builds and reads the
' object. It is in turn the element type of the arrays on SubTopicNutritionEducationTopic, which
' gives a three-level tree.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
<Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="NutritionEducationSubTopic", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
    "usinessObjects")>  _
Public Class NutritionEducationSubTopic
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
    
    ''' <summary>
    ''' DisplaySeqNr is a Byte, so only 256 distinct sequence values, 0 through 255, can be stored.
    ''' </summary>
    Private DisplaySeqNrField As Byte
    
    Private IDField As System.Guid
    
    Private InsertDtField As Date
    
    Private InsertStfpIDField As System.Guid
    
    Private ModifyDtField As Date
    
    Private ModifyStfpIDField As System.Guid
    
    Private NETop_IDField As System.Guid
    
    Private NameField As String
    
    ''' <summary>
    ''' Both arrays stay Nothing unless assigned or present in the message, so test for Nothing
    ''' before iterating; nothing here keeps one item out of both arrays at once.
    ''' </summary>
    Private NutritionEducationCounselingPointDeletedListField() As NutritionEducationCounselingPoint
    
    Private NutritionEducationCounselingPointListField() As NutritionEducationCounselingPoint
    
    Private StatusField As String
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DisplaySeqNr() As Byte
        Get
            Return Me.DisplaySeqNrField
        End Get
        Set
            Me.DisplaySeqNrField = value
        End Set
    End Property
    
    ''' <summary>
    ''' ID and NETop_ID are independent Guids; nothing here checks NETop_ID against the ID of the
    ''' topic whose list holds this subtopic.
    ''' </summary>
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
    Public Property NETop_ID() As System.Guid
        Get
            Return Me.NETop_IDField
        End Get
        Set
            Me.NETop_IDField = value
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
    
    ''' <summary>
    ''' The setter stores the caller's array reference itself, so later changes to that array's
    ''' elements show through this property and are serialized with the object.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property NutritionEducationCounselingPointDeletedList() As NutritionEducationCounselingPoint()
        Get
            Return Me.NutritionEducationCounselingPointDeletedListField
        End Get
        Set
            Me.NutritionEducationCounselingPointDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property NutritionEducationCounselingPointList() As NutritionEducationCounselingPoint()
        Get
            Return Me.NutritionEducationCounselingPointListField
        End Get
        Set
            Me.NutritionEducationCounselingPointListField = value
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
