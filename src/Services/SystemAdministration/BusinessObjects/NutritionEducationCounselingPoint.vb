' NutritionEducationCounselingPoint is a data contract for a single counseling-point record whose
' properties pass straight through to private fields. It is the element type of both arrays on
' NutritionEducationSubTopic, so it normally travels inside a subtopic. Besides its own ID and the
' NESubTop_ID Guid, it carries InsertDt and ModifyDt dates with matching StfpID Guids, a display
' sequence number and a status string. The class never checks or fills in any of these.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
''' <summary>
''' The Name and Namespace strings in the contract attribute, not the class name, fix the serialized
''' identity the other side must match, so change them only together with every peer.
''' </summary>
<Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="NutritionEducationCounselingPoint", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
    "usinessObjects")>  _
Public Class NutritionEducationCounselingPoint
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
    
    ''' <summary>
    ''' Byte holds only 0 through 255, so a sequence number past 255 cannot be stored; CByte(256)
    ''' throws OverflowException.
    ''' </summary>
    Private DisplaySeqNrField As Byte
    
    Private IDField As System.Guid
    
    Private InsertDtField As Date
    
    Private InsertStfpIDField As System.Guid
    
    ''' <summary>
    ''' ModifyDt is a non-nullable Date, so an unset value reads as Date.MinValue rather than
    ''' Nothing.
    ''' </summary>
    Private ModifyDtField As Date
    
    Private ModifyStfpIDField As System.Guid
    
    Private NESubTop_IDField As System.Guid
    
    ''' <summary>
    ''' Name and Status are unvalidated strings and stay Nothing when never set or when a message
    ''' omits them.
    ''' </summary>
    Private NameField As String
    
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
    Public Property NESubTop_ID() As System.Guid
        Get
            Return Me.NESubTop_IDField
        End Get
        Set
            Me.NESubTop_IDField = value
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
