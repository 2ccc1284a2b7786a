' Holds one header row that groups FMAgencyGrowingSeasonDetail rows, together with book counts,
' several Guid keys, insert and modify audit values and two detail arrays. FMGrowingSeason carries
' arrays of these headers, so serialization walks season, then headers, then each header's
' details. Properties only pass values to and from their private fields. Nothing here fills the
' arrays, counts their rows or checks the keys, so whatever a caller leaves unset goes out as a
' default or nil.
Imports Microsoft.VisualBasic

Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <DataContractAttribute(Name:="FMAgencyGrowingSeasonHeader", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessO" & _
        "bjects")> _
    Partial Public Class FMAgencyGrowingSeasonHeader
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' AssignedBooksNr and ShippedBooksNr are nullable, while EstimatedBooksNr is a plain
        ''' Integer. Only the estimate always has a number (0 when never set); the other two can be
        ''' seen as unset through HasValue.
        ''' </summary>
        Private AssignedBooksNrField As System.Nullable(Of Integer)

        Private EstimatedBooksNrField As Integer

        ''' <summary>
        ''' This is a second array of the same detail type, kept apart from
        ''' FMAgencyGrowingSeasonDetailList. The class never moves rows between the two, so one
        ''' detail object can sit in both if a caller puts it there.
        ''' </summary>
        Private FMAgencyGrowingSeasonDetailDeletedListField() As FMAgencyGrowingSeasonDetail

        Private FMAgencyGrowingSeasonDetailListField() As FMAgencyGrowingSeasonDetail

        ''' <summary>
        ''' FMGS_ID and LA_ID are plain Guid keys. Nothing in the class relates them to any other
        ''' object's ID.
        ''' </summary>
        Private FMGS_IDField As System.Guid

        Private IDField As System.Guid

        Private InsertDtField As Date

        Private InsertStfpIDField As System.Guid

        Private LA_IDField As System.Guid

        ''' <summary>
        ''' ModifyDt and ModifyStfpID exist on the header but not on FMAgencyGrowingSeasonDetail,
        ''' which carries only insert values.
        ''' </summary>
        Private ModifyDtField As Date

        Private ModifyStfpIDField As System.Guid

        Private ShippedBooksNrField As System.Nullable(Of Integer)

        <DataMemberAttribute()> _
        Public Property AssignedBooksNr() As System.Nullable(Of Integer)
            Get
                Return Me.AssignedBooksNrField
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                Me.AssignedBooksNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EstimatedBooksNr() As Integer
            Get
                Return Me.EstimatedBooksNrField
            End Get
            Set(ByVal value As Integer)
                Me.EstimatedBooksNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FMAgencyGrowingSeasonDetailDeletedList() As FMAgencyGrowingSeasonDetail()
            Get
                Return Me.FMAgencyGrowingSeasonDetailDeletedListField
            End Get
            Set(ByVal value As FMAgencyGrowingSeasonDetail())
                ' Stores the caller's array reference rather than a copy. Changing elements of
                ' that array later also changes what this header serializes.
                Me.FMAgencyGrowingSeasonDetailDeletedListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FMAgencyGrowingSeasonDetailList() As FMAgencyGrowingSeasonDetail()
            Get
                Return Me.FMAgencyGrowingSeasonDetailListField
            End Get
            Set(ByVal value As FMAgencyGrowingSeasonDetail())
                Me.FMAgencyGrowingSeasonDetailListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FMGS_ID() As System.Guid
            Get
                Return Me.FMGS_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.FMGS_IDField = value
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
        Public Property LA_ID() As System.Guid
            Get
                Return Me.LA_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.LA_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set(ByVal value As Date)
                Me.ModifyDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.ModifyStfpIDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ShippedBooksNr() As System.Nullable(Of Integer)
            Get
                Return Me.ShippedBooksNrField
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                Me.ShippedBooksNrField = value
            End Set
        End Property

    End Class

End Namespace
