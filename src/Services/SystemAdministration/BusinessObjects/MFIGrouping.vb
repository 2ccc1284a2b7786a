' Describes one grouping row for the service contract: three optional Guid keys, an optional
' sequence number and insert-audit values. Unlike the season classes, it has no child arrays. Each
' property only reads or writes its private field, so nothing requires any of the optional keys to
' be present.
Imports Microsoft.VisualBasic

Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <DataContractAttribute(Name:="MFIGrouping", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessO" & _
        "bjects")> _
    Partial Public Class MFIGrouping
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' FI_ID, GroupID and MRx_ID are all Nullable(Of Guid), so a row may carry any combination
        ''' of them, including none. An absent key is written as nil rather than omitted, since
        ''' EmitDefaultValue is true.
        ''' </summary>
        Private FI_IDField As System.Nullable(Of System.Guid)

        Private GroupIDField As System.Nullable(Of System.Guid)

        ''' <summary>
        ''' ID and InsertStfpID are the only non-nullable keys here. The class never generates
        ''' either one.
        ''' </summary>
        Private IDField As System.Guid

        Private InsertDtField As Date

        Private InsertStfpIDField As System.Guid

        Private MRx_IDField As System.Nullable(Of System.Guid)

        ''' <summary>
        ''' SequenceNR is a Nullable Byte, holding 0 to 255 or no value, so a 256th position can't
        ''' be stored. CByte(256) throws OverflowException before the setter runs.
        ''' </summary>
        Private SequenceNRField As System.Nullable(Of Byte)

        <DataMemberAttribute()> _
        Public Property FI_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.FI_IDField
            End Get
            Set(ByVal value As System.Nullable(Of System.Guid))
                Me.FI_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property GroupID() As System.Nullable(Of System.Guid)
            Get
                Return Me.GroupIDField
            End Get
            Set(ByVal value As System.Nullable(Of System.Guid))
                Me.GroupIDField = value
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
        Public Property MRx_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.MRx_IDField
            End Get
            Set(ByVal value As System.Nullable(Of System.Guid))
                Me.MRx_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property SequenceNR() As System.Nullable(Of Byte)
            Get
                Return Me.SequenceNRField
            End Get
            Set(ByVal value As System.Nullable(Of Byte))
                Me.SequenceNRField = value
            End Set
        End Property

    End Class

End Namespace
