' Defines two serializable record types. FarmersMarketCount has ten members.
' ParticipantFarmerCount has five members, each with the same name and type as one in
' FarmersMarketCount. Each public property only reads or writes its own private backing field. The
' serializer writes the properties marked as data members under their property names, in the
' contract namespace set on each class. Nothing in the file converts one type into the other or
' checks any value, so callers must copy the shared members across themselves and keep the
' identifiers consistent.
Imports System
Imports System.Runtime
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' The Name and Namespace arguments identify this type on the wire, not the VB class name or
    ''' namespace. The namespace is one string split into two literals joined with &amp;, and it
    ''' must match the peer exactly or deserialization will not match the elements. The step-through
    ''' attribute makes the debugger skip over every accessor in the class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FarmersMarketCount", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class FarmersMarketCount
        Inherits WICBusinessObject
        
        Private AgencyNameField As String
        
        ''' <summary>
        ''' Clinic_ID is a string, Cln_ID below is a Guid and FFClinicID is an Integer. They are
        ''' three independent fields, so setting one never changes the others.
        ''' </summary>
        Private Clinic_IDField As String
        
        Private Cln_IDField As System.Guid
        
        Private CountyNameField As String
        
        ''' <summary>
        ''' Nullable, so a missing number can be told apart from zero. An unset instance holds
        ''' Nothing, which is written as a nil element rather than as 0.
        ''' </summary>
        Private County_Loc_NumField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Plain Integer, so an unset value reads as 0 and cannot be told apart from a real zero.
        ''' </summary>
        Private FFClinicIDField As Integer
        
        ''' <summary>
        ''' Short holds -32768 to 32767. Converting an Integer such as 40000 with CShort throws
        ''' OverflowException before the setter runs. An out-of-range number in an incoming message
        ''' makes deserialization fail rather than wrap.
        ''' </summary>
        Private FFLocalAgencyIDField As Short
        
        ''' <summary>
        ''' LA_ID and FFLocalAgencyID are separate, differently typed values. A Guid that was never
        ''' assigned reads as Guid.Empty, not Nothing.
        ''' </summary>
        Private LA_IDField As System.Guid
        
        ''' <summary>
        ''' Nullable like County_Loc_Num, so a PartCount of Nothing is distinct from a PartCount of
        ''' 0 on both sides of the wire.
        ''' </summary>
        Private PartCountField As System.Nullable(Of Integer)
        
        Private ParticipantTypeCdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AgencyName() As String
            Get
                Return Me.AgencyNameField
            End Get
            Set
                Me.AgencyNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Clinic_ID() As String
            Get
                Return Me.Clinic_IDField
            End Get
            Set
                Me.Clinic_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Cln_ID() As System.Guid
            Get
                Return Me.Cln_IDField
            End Get
            Set
                Me.Cln_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CountyName() As String
            Get
                Return Me.CountyNameField
            End Get
            Set
                Me.CountyNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property County_Loc_Num() As System.Nullable(Of Integer)
            Get
                Return Me.County_Loc_NumField
            End Get
            Set
                Me.County_Loc_NumField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FFClinicID() As Integer
            Get
                Return Me.FFClinicIDField
            End Get
            Set
                Me.FFClinicIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FFLocalAgencyID() As Short
            Get
                Return Me.FFLocalAgencyIDField
            End Get
            Set
                Me.FFLocalAgencyIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LA_ID() As System.Guid
            Get
                Return Me.LA_IDField
            End Get
            Set
                Me.LA_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartCount() As System.Nullable(Of Integer)
            Get
                Return Me.PartCountField
            End Get
            Set
                Me.PartCountField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParticipantTypeCd() As String
            Get
                Return Me.ParticipantTypeCdField
            End Get
            Set
                Me.ParticipantTypeCdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the five members it shares with FarmersMarketCount, with the same names and types.
    ''' Because its contract name differs, a serialized FarmersMarketCount cannot be read as this
    ''' type, or the reverse. Moving data between them means copying the properties by hand.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ParticipantFarmerCount", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration." & _
        "BusinessObjects")>  _
    Public Class ParticipantFarmerCount
        Inherits WICBusinessObject
        
        ''' <summary>
        ''' Like LA_ID below, this reads as Guid.Empty until assigned.
        ''' </summary>
        Private Cln_IDField As System.Guid
        
        Private County_Loc_NumField As System.Nullable(Of Integer)
        
        Private LA_IDField As System.Guid
        
        ''' <summary>
        ''' Nothing and 0 stay distinct here as well, since the field is Nullable.
        ''' </summary>
        Private PartCountField As System.Nullable(Of Integer)
        
        Private ParticipantTypeCdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Cln_ID() As System.Guid
            Get
                Return Me.Cln_IDField
            End Get
            Set
                Me.Cln_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property County_Loc_Num() As System.Nullable(Of Integer)
            Get
                Return Me.County_Loc_NumField
            End Get
            Set
                Me.County_Loc_NumField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LA_ID() As System.Guid
            Get
                Return Me.LA_IDField
            End Get
            Set
                Me.LA_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartCount() As System.Nullable(Of Integer)
            Get
                Return Me.PartCountField
            End Get
            Set
                Me.PartCountField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParticipantTypeCd() As String
            Get
                Return Me.ParticipantTypeCdField
            End Get
            Set
                Me.ParticipantTypeCdField = value
            End Set
        End Property
    End Class
    
End Namespace
