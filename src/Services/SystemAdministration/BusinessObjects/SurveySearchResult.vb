' SurveySearchResult is a flat data contract for one row of survey search output: a Guid ID, a
' title, date values and two nullable numeric identifiers, with no question or answer arrays. Each
' date comes in three independent forms: a DateTimeOffset, an AsSaved DateTimeOffset and a
' nullable Date. No property derives one form from another, so whatever fills the object must set
' all three consistently.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects


Namespace Services.SystemAdministration.BusinessObjects
<Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="SurveySearchResult", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.B"& _ 
    "usinessObjects")>  _
Public Class SurveySearchResult
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
    
    ''' <summary>
    ''' Setting BeginDt does not touch BeginDtAsSaved or BeginDtDate; a caller that changes only one
    ''' leaves the other two holding their earlier values.
    ''' </summary>
    Private BeginDtField As System.Nullable(Of System.DateTimeOffset)
    
    Private BeginDtAsSavedField As System.Nullable(Of System.DateTimeOffset)
    
    ''' <summary>
    ''' BeginDtDate and EndDtDate are Nullable(Of Date) and carry no offset value of their own,
    ''' unlike the DateTimeOffset forms.
    ''' </summary>
    Private BeginDtDateField As System.Nullable(Of Date)
    
    Private EndDtField As System.Nullable(Of System.DateTimeOffset)
    
    Private EndDtAsSavedField As System.Nullable(Of System.DateTimeOffset)
    
    Private EndDtDateField As System.Nullable(Of Date)
    
    ''' <summary>
    ''' FFClinicID is an Integer and FFLocalAgencyID a Short, unlike the nullable Guid Cln_ID and
    ''' LA_ID on Survey; FFLocalAgencyID tops out at 32767.
    ''' </summary>
    Private FFClinicIDField As System.Nullable(Of Integer)
    
    Private FFLocalAgencyIDField As System.Nullable(Of Short)
    
    ''' <summary>
    ''' ID is the only member that always has a value; every other member can be Nothing or lack a
    ''' value.
    ''' </summary>
    Private IDField As System.Guid
    
    Private TitleDcField As String
    
    ''' <summary>
    ''' Members serialize alphabetically: the three BeginDt forms appear together, then the three
    ''' EndDt forms, then FFClinicID, FFLocalAgencyID, ID and TitleDc.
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
    Public Property BeginDtAsSaved() As System.Nullable(Of System.DateTimeOffset)
        Get
            Return Me.BeginDtAsSavedField
        End Get
        Set
            Me.BeginDtAsSavedField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BeginDtDate() As System.Nullable(Of Date)
        Get
            Return Me.BeginDtDateField
        End Get
        Set
            Me.BeginDtDateField = value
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
    Public Property FFClinicID() As System.Nullable(Of Integer)
        Get
            Return Me.FFClinicIDField
        End Get
        Set
            Me.FFClinicIDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FFLocalAgencyID() As System.Nullable(Of Short)
        Get
            Return Me.FFLocalAgencyIDField
        End Get
        Set
            Me.FFLocalAgencyIDField = value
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
    
    ''' <summary>
    ''' TitleDc stays Nothing when the message omits it.
    ''' </summary>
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
