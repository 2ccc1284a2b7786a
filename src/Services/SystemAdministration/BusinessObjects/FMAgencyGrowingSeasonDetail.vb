' Carries one detail row of a data contract: coupon numbering, a distribution code and
' insert-audit values, moved as a plain value bag by the DataContractSerializer. Each private
' field backs one public property marked DataMember, and each accessor only reads or writes its
' field. As a result, no check, default or call order applies to it. Instances reach the service
' as array elements of the two detail arrays on FMAgencyGrowingSeasonHeader.
Imports Microsoft.VisualBasic

Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <DataContractAttribute(Name:="FMAgencyGrowingSeasonDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessO" & _
        "bjects")> _
    Partial Public Class FMAgencyGrowingSeasonDetail
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' CouponsDistributedNr is a plain Integer, so an unset value reads 0. That 0 is still
        ''' written out, because DataMember's EmitDefaultValue is true by default.
        ''' </summary>
        Private CouponsDistributedNrField As Integer

        Private DistributionTypeCdField As String

        ''' <summary>
        ''' StartingCouponNr and EndingCouponNr are nullable and independent, so the class stores
        ''' either one, both or neither. It keeps no rule such as start not above end, or a count
        ''' matching the span: 100 to 149 beside a CouponsDistributedNr of 3 is stored unchanged.
        ''' </summary>
        Private EndingCouponNrField As System.Nullable(Of Integer)

        Private FMAGSH_IDField As System.Guid

        Private IDField As System.Guid

        ''' <summary>
        ''' InsertDt is a Date, while RecordedDt is a DateTimeOffset that keeps the offset supplied
        ''' with it. The two can't be compared as the same instant without converting one to the
        ''' other's form.
        ''' </summary>
        Private InsertDtField As Date

        Private InsertStfpIDField As System.Guid

        Private RecordedDtField As System.DateTimeOffset

        Private StartingCouponNrField As System.Nullable(Of Integer)

        <DataMemberAttribute()> _
        Public Property CouponsDistributedNr() As Integer
            Get
                Return Me.CouponsDistributedNrField
            End Get
            Set(ByVal value As Integer)
                Me.CouponsDistributedNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property DistributionTypeCd() As String
            Get
                Return Me.DistributionTypeCdField
            End Get
            Set(ByVal value As String)
                ' A Nothing string is kept as is and serializes as a nil element. No trimming or
                ' case change happens on the way in.
                Me.DistributionTypeCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EndingCouponNr() As System.Nullable(Of Integer)
            Get
                Return Me.EndingCouponNrField
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                Me.EndingCouponNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FMAGSH_ID() As System.Guid
            Get
                Return Me.FMAGSH_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.FMAGSH_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property RecordedDt() As System.DateTimeOffset
            Get
                Return Me.RecordedDtField
            End Get
            Set(ByVal value As System.DateTimeOffset)
                Me.RecordedDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property StartingCouponNr() As System.Nullable(Of Integer)
            Get
                Return Me.StartingCouponNrField
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                Me.StartingCouponNrField = value
            End Set
        End Property

    End Class

End Namespace
