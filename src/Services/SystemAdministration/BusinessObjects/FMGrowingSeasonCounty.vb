' Represents one county entry tied to a season record: an integer county number, Guid keys and
' insert-audit values, each passed straight through to a private field for the
' DataContractSerializer.
Imports Microsoft.VisualBasic

Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <DataContractAttribute(Name:="FMGrowingSeasonCounty", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessO" & _
        "bjects")> _
    Partial Public Class FMGrowingSeasonCounty
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' CountyNr is a plain Integer, so 0 is both the unset value and a storable number. The
        ''' class can't tell the two apart.
        ''' </summary>
        Private CountyNrField As Integer

        ''' <summary>
        ''' FMGS_ID is a Guid key set by the caller. Nothing here checks it against any season's ID.
        ''' </summary>
        Private FMGS_IDField As System.Guid

        Private IDField As System.Guid

        Private InsertStfpIDField As System.Guid

        ''' <summary>
        ''' The field and property are spelled Insertdt, with a lowercase d. Contract member names
        ''' are case-sensitive, so this serializes under a different element name than InsertDt in
        ''' the sibling classes.
        ''' </summary>
        Private InsertdtField As Date

        <DataMemberAttribute()> _
        Public Property CountyNr() As Integer
            Get
                Return Me.CountyNrField
            End Get
            Set(ByVal value As Integer)
                Me.CountyNrField = value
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
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Insertdt() As Date
            Get
                Return Me.InsertdtField
            End Get
            Set(ByVal value As Date)
                Me.InsertdtField = value
            End Set
        End Property

    End Class

End Namespace
