' Describes one season record for the service contract: its date span, budget and estimate
' figures, price per check, processing state and a set of Boolean flags. It also holds the child
' arrays of FMAgencyGrowingSeasonHeader and FMGrowingSeasonCounty rows, each with a matching
' deleted array. It sits at the top of the object graph the serializer writes: season, then
' headers, then each header's details, plus the counties. Every property is a plain pass-through
' to a private field with no validation, defaulting or change tracking. Any relation among the
' values is kept, if at all, by the code that fills the object.
Imports Microsoft.VisualBasic

Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <DataContractAttribute(Name:="FMGrowingSeason", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessO" & _
        "bjects")> _
    Partial Public Class FMGrowingSeason
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' Short holds -32768 to 32767, so a box count above 32767 can't be stored. Negative values
        ''' are accepted, since no check is made.
        ''' </summary>
        Private BooksPerBoxNrField As Short

        ''' <summary>
        ''' BreastfeedingIn, NotBreastfeedingIn, PregnantIn and the Infant_ and Child_ flags are
        ''' independent Booleans, each False until set. The class allows any mix of them, including
        ''' BreastfeedingIn and NotBreastfeedingIn both True.
        ''' </summary>
        Private BreastfeedingInField As Boolean

        ''' <summary>
        ''' BudgetAmt, EstimatedAmt, DeclinePercent and RedemptionPercent are nullable Decimals, so
        ''' "not entered" (HasValue False) differs from 0. Nothing bounds the percentages: 150 or -5
        ''' is stored as given.
        ''' </summary>
        Private BudgetAmtField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' Byte limits ChecksPerBookNr to 0 through 255. A caller converting a larger Integer, for
        ''' example CByte(300), gets an OverflowException before the setter runs.
        ''' </summary>
        Private ChecksPerBookNrField As Byte

        ''' <summary>
        ''' Each Child_ flag is serialized under its exact property name, underscore included.
        ''' Renaming a property therefore changes the contract member a client must match.
        ''' </summary>
        Private Child_12to17InField As Boolean

        Private Child_18to23InField As Boolean

        Private Child_24to35InField As Boolean

        Private Child_36to47InField As Boolean

        Private Child_48to60InField As Boolean

        Private DeclinePercentField As System.Nullable(Of Decimal)

        Private EstimatedAmtField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' EstimatedDt and EstimatedPartCount are nullable and set independently of EstimatedAmt.
        ''' The class doesn't require the three to be present together.
        ''' </summary>
        Private EstimatedDtField As System.Nullable(Of System.DateTimeOffset)

        Private EstimatedPartCountField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Each child list has a matching deleted list of the same element type. The four arrays
        ''' are separate references, and the class neither fills, clears nor reconciles them.
        ''' </summary>
        Private FMAgencyGrowingSeasonHeaderDeletedListField() As FMAgencyGrowingSeasonHeader

        ''' <summary>
        ''' Each element of FMAgencyGrowingSeasonHeaderList carries its own detail arrays.
        ''' Serializing one season therefore writes the whole tree below it in one message.
        ''' </summary>
        Private FMAgencyGrowingSeasonHeaderListField() As FMAgencyGrowingSeasonHeader

        Private FMGrowingSeasonCountyDeletedListField() As FMGrowingSeasonCounty

        ''' <summary>
        ''' County rows travel as a flat array of FMGrowingSeasonCounty with no uniqueness check on
        ''' CountyNr. The same county number can appear twice.
        ''' </summary>
        Private FMGrowingSeasonCountyListField() As FMGrowingSeasonCounty

        Private IDField As System.Guid

        Private Infant_6to8InField As Boolean

        Private Infant_9to11InField As Boolean

        ''' <summary>
        ''' InsertDt and ModifyDt are Date values whose serialized form depends on their Kind. The
        ''' season dates, by contrast, are DateTimeOffset and always carry an explicit offset.
        ''' </summary>
        Private InsertDtField As Date

        Private InsertStfpIDField As System.Guid

        Private ModifyDtField As Date

        Private ModifyStfpIDField As System.Guid

        Private NotBreastfeedingInField As Boolean

        Private PregnantInField As Boolean

        Private PricePerCheckAmtField As Decimal

        ''' <summary>
        ''' ProcessDt is nullable while ProcessIn is a plain Boolean, and the two are set
        ''' separately. ProcessIn can be True with ProcessDt empty, or the reverse.
        ''' </summary>
        Private ProcessDtField As System.Nullable(Of System.DateTimeOffset)

        Private ProcessInField As Boolean

        Private RedemptionPercentField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' SeasonStartDt and SeasonEndDt are required DateTimeOffset values with no ordering check,
        ''' so an end earlier than the start is stored as given. Each keeps its own offset, so
        ''' compare them as instants rather than by local clock time.
        ''' </summary>
        Private SeasonEndDtField As System.DateTimeOffset

        Private SeasonStartDtField As System.DateTimeOffset

        ''' <summary>
        ''' Status is free text with no fixed set of values in this class. Nothing and any string
        ''' are stored unchanged.
        ''' </summary>
        Private StatusField As String

        ''' <summary>
        ''' Members carry no Order, so DataContractSerializer writes them in alphabetical order of
        ''' their names. A newly added member lands by name in the serialized sequence, wherever it
        ''' is declared.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property BooksPerBoxNr() As Short
            Get
                Return Me.BooksPerBoxNrField
            End Get
            Set(ByVal value As Short)
                Me.BooksPerBoxNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BreastfeedingIn() As Boolean
            Get
                Return Me.BreastfeedingInField
            End Get
            Set(ByVal value As Boolean)
                Me.BreastfeedingInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BudgetAmt() As System.Nullable(Of Decimal)
            Get
                ' Returns the Nullable as stored. Reading .Value when HasValue is False throws
                ' InvalidOperationException, so callers test HasValue or use GetValueOrDefault.
                Return Me.BudgetAmtField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.BudgetAmtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ChecksPerBookNr() As Byte
            Get
                Return Me.ChecksPerBookNrField
            End Get
            Set(ByVal value As Byte)
                Me.ChecksPerBookNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Child_12to17In() As Boolean
            Get
                Return Me.Child_12to17InField
            End Get
            Set(ByVal value As Boolean)
                Me.Child_12to17InField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Child_18to23In() As Boolean
            Get
                Return Me.Child_18to23InField
            End Get
            Set(ByVal value As Boolean)
                Me.Child_18to23InField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Child_24to35In() As Boolean
            Get
                Return Me.Child_24to35InField
            End Get
            Set(ByVal value As Boolean)
                Me.Child_24to35InField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Child_36to47In() As Boolean
            Get
                Return Me.Child_36to47InField
            End Get
            Set(ByVal value As Boolean)
                Me.Child_36to47InField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Child_48to60In() As Boolean
            Get
                Return Me.Child_48to60InField
            End Get
            Set(ByVal value As Boolean)
                Me.Child_48to60InField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property DeclinePercent() As System.Nullable(Of Decimal)
            Get
                Return Me.DeclinePercentField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.DeclinePercentField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EstimatedAmt() As System.Nullable(Of Decimal)
            Get
                Return Me.EstimatedAmtField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.EstimatedAmtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EstimatedDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.EstimatedDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.EstimatedDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property EstimatedPartCount() As System.Nullable(Of Integer)
            Get
                Return Me.EstimatedPartCountField
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                Me.EstimatedPartCountField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FMAgencyGrowingSeasonHeaderDeletedList() As FMAgencyGrowingSeasonHeader()
            Get
                Return Me.FMAgencyGrowingSeasonHeaderDeletedListField
            End Get
            Set(ByVal value As FMAgencyGrowingSeasonHeader())
                Me.FMAgencyGrowingSeasonHeaderDeletedListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FMAgencyGrowingSeasonHeaderList() As FMAgencyGrowingSeasonHeader()
            Get
                Return Me.FMAgencyGrowingSeasonHeaderListField
            End Get
            Set(ByVal value As FMAgencyGrowingSeasonHeader())
                ' Like the other array setters, this stores the reference given. Assigning Nothing
                ' drops the list, which then serializes as nil rather than as an empty array.
                Me.FMAgencyGrowingSeasonHeaderListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FMGrowingSeasonCountyDeletedList() As FMGrowingSeasonCounty()
            Get
                Return Me.FMGrowingSeasonCountyDeletedListField
            End Get
            Set(ByVal value As FMGrowingSeasonCounty())
                Me.FMGrowingSeasonCountyDeletedListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FMGrowingSeasonCountyList() As FMGrowingSeasonCounty()
            Get
                Return Me.FMGrowingSeasonCountyListField
            End Get
            Set(ByVal value As FMGrowingSeasonCounty())
                Me.FMGrowingSeasonCountyListField = value
            End Set
        End Property

        ''' <summary>
        ''' ID is a plain Guid supplied by callers. The class neither creates one nor checks that
        ''' child rows point to it.
        ''' </summary>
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
        Public Property Infant_6to8In() As Boolean
            Get
                Return Me.Infant_6to8InField
            End Get
            Set(ByVal value As Boolean)
                Me.Infant_6to8InField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Infant_9to11In() As Boolean
            Get
                Return Me.Infant_9to11InField
            End Get
            Set(ByVal value As Boolean)
                Me.Infant_9to11InField = value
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
        Public Property NotBreastfeedingIn() As Boolean
            Get
                Return Me.NotBreastfeedingInField
            End Get
            Set(ByVal value As Boolean)
                Me.NotBreastfeedingInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PregnantIn() As Boolean
            Get
                Return Me.PregnantInField
            End Get
            Set(ByVal value As Boolean)
                Me.PregnantInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PricePerCheckAmt() As Decimal
            Get
                Return Me.PricePerCheckAmtField
            End Get
            Set(ByVal value As Decimal)
                Me.PricePerCheckAmtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ProcessDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.ProcessDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.ProcessDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ProcessIn() As Boolean
            Get
                Return Me.ProcessInField
            End Get
            Set(ByVal value As Boolean)
                Me.ProcessInField = value
            End Set
        End Property

        ''' <summary>
        ''' RedemptionPercent has no fixed scale in this class: 25 and 0.25 are both stored
        ''' unchanged, and nothing here says which form is meant.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property RedemptionPercent() As System.Nullable(Of Decimal)
            Get
                Return Me.RedemptionPercentField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.RedemptionPercentField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property SeasonEndDt() As System.DateTimeOffset
            Get
                Return Me.SeasonEndDtField
            End Get
            Set(ByVal value As System.DateTimeOffset)
                Me.SeasonEndDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property SeasonStartDt() As System.DateTimeOffset
            Get
                Return Me.SeasonStartDtField
            End Get
            Set(ByVal value As System.DateTimeOffset)
                Me.SeasonStartDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                Me.StatusField = value
            End Set
        End Property

    End Class

End Namespace
