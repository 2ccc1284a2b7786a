Imports System
Imports Microsoft.VisualBasic
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <DataContractAttribute(Name:="FI", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessO" & _
        "bjects")> _
    Partial Public Class FI
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' Data contract for one issued food instrument. Members are declared in the serializer's
        ''' ordinal element order, where uppercase letters sort before the underscore and the
        ''' underscore sorts before lowercase letters. So FISeqNr precedes FI_Nr, MFIGroupingList
        ''' precedes MailedIn, and PRX_ID precedes Part_ID. Renaming a property moves its element in
        ''' that sequence.
        ''' </summary>
        Private AvgPriceAmtField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' Short holds -32768 to 32767. Incrementing past 32767 throws OverflowException under VB's
        ''' default integer checking.
        ''' </summary>
        Private BankExtractCtrField As Short

        ''' <summary>
        ''' The bank, use, redemption, rebate, void, creation and expiration dates are nullable
        ''' DateTimeOffset. Nothing travels as nil and a set value keeps the sender's offset. Only
        ''' InsertDt is a Date and depends on DateTime.Kind.
        ''' </summary>
        Private BankExtractDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' The Boolean flags deserialize as False when their element is absent, so a missing flag
        ''' and an explicit False look the same.
        ''' </summary>
        Private BankExtractInField As Boolean

        ''' <summary>
        ''' Like the other nullable dates, it is Nothing on a new instance; once set, = compares
        ''' instants, so 10:00+02:00 equals 08:00+00:00.
        ''' </summary>
        Private BankPayRequestDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' BankRejectAmt, RedemptionAmt, NotToExceedAmt and AvgPriceAmt are nullable, so no value
        ''' stays distinct from 0. Nothing here keeps RedemptionAmt within NotToExceedAmt.
        ''' </summary>
        Private BankRejectAmtField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' The code strings (BankRejectCd, CheckMailedRsnCd, ProrationCd and its two overrides,
        ''' VoidReasonCd) have no allowed values enforced here. Nothing and an empty string
        ''' serialize differently.
        ''' </summary>
        Private BankRejectCdField As String

        ''' <summary>
        ''' A lifted comparison such as BankRejectDt &gt; cutoff yields Nothing while BankRejectDt
        ''' is unset, and an If treats that Nothing as False.
        ''' </summary>
        Private BankRejectDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' Starts False on a new instance, so in memory too a flag that was never set cannot be
        ''' told from one cleared on purpose.
        ''' </summary>
        Private CashValueVoucherInField As Boolean

        ''' <summary>
        ''' VB's = operator treats Nothing and "" as equal strings, so CheckMailedRsnCd = "" is True
        ''' for both even though they serialize differently.
        ''' </summary>
        Private CheckMailedRsnCdField As String

        ''' <summary>
        ''' Cln_ID, SFI_ID and Stfp_ID are non-nullable and always carry a value. PRX_ID, Part_ID
        ''' and Vend_ID may be Nothing.
        ''' </summary>
        Private Cln_IDField As System.Guid

        ''' <summary>
        ''' Each Boolean flag is set on its own; no flag here is derived from or checked against
        ''' another member.
        ''' </summary>
        Private ComplianceBuyInField As Boolean

        ''' <summary>
        ''' Nothing here places CreateDt before ExpirationDt, FirstUseDt or any other date; every
        ''' combination, including all Nothing, is stored as given.
        ''' </summary>
        Private CreateDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' Free text with no format or length check in this class; as with the code strings,
        ''' Nothing and an empty string stay distinct on the wire.
        ''' </summary>
        Private DBSourceField As String

        ''' <summary>
        ''' Changes only through its setter or deserialization; no other member reads or updates it
        ''' here.
        ''' </summary>
        Private DirectShipInField As Boolean

        ''' <summary>
        ''' ExpirationDt may be earlier than CreateDt, or Nothing while other dates are set; no
        ''' ordering is enforced.
        ''' </summary>
        Private ExpirationDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' FISeqNr holds 0 to 255. Converting 256 or a negative number from a wider type throws
        ''' OverflowException.
        ''' </summary>
        Private FISeqNrField As Byte

        ''' <summary>
        ''' FI_Nr and OriginalFINr are strings, so leading zeros and any non-digit characters are
        ''' kept exactly as sent.
        ''' </summary>
        Private FI_NrField As String

        ''' <summary>
        ''' FirstUseDt and LastUseDt are independent: a LastUseDt earlier than FirstUseDt, or set
        ''' while FirstUseDt is Nothing, is stored without complaint.
        ''' </summary>
        Private FirstUseDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' Being non-nullable, ID is always written as a Guid element rather than nil; nothing in
        ''' this class assigns it a value.
        ''' </summary>
        Private IDField As System.Guid

        ''' <summary>
        ''' As a Date rather than a nullable, InsertDt cannot be Nothing; an unset value holds the
        ''' Date default, midnight of 1 January year 1, and is still written out.
        ''' </summary>
        Private InsertDtField As Date

        ''' <summary>
        ''' A separate Guid from Stfp_ID; nothing here keeps the two equal or different.
        ''' </summary>
        Private InsertStfpIDField As System.Guid

        ''' <summary>
        ''' Reading .Value while LastUseDt is unset throws InvalidOperationException, whereas
        ''' GetValueOrDefault returns the DateTimeOffset default instead.
        ''' </summary>
        Private LastUseDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' Either grouping array may arrive as Nothing instead of empty, and the getters return the
        ''' stored arrays, not copies. Nothing here stops an item appearing in both arrays, or
        ''' checks that each grouping's FI_ID matches this ID.
        ''' </summary>
        Private MFIGroupingDeletedListField() As MFIGrouping

        ''' <summary>
        ''' Arrays have fixed length, so to add a grouping to a three-item list, copy it into a new
        ''' four-element array and assign that through the setter.
        ''' </summary>
        Private MFIGroupingListField() As MFIGrouping

        ''' <summary>
        ''' MailedIn and CheckMailedRsnCd are not linked here, so a reason code may be set while
        ''' MailedIn is False.
        ''' </summary>
        Private MailedInField As Boolean

        ''' <summary>
        ''' Decimal keeps amounts in base ten, so 0.10D + 0.20D is exactly 0.30D; a lifted sum such
        ''' as NotToExceedAmt + 1D is Nothing when NotToExceedAmt is Nothing.
        ''' </summary>
        Private NotToExceedAmtField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' Nothing here compares OriginalFINr with FI_Nr; equal, different or Nothing are all
        ''' accepted.
        ''' </summary>
        Private OriginalFINrField As String

        ''' <summary>
        ''' Test PRX_ID.HasValue before reading PRX_ID.Value, which throws InvalidOperationException
        ''' when the ID is Nothing.
        ''' </summary>
        Private PRX_IDField As System.Nullable(Of System.Guid)

        ''' <summary>
        ''' The nullable IDs are independent, so Part_ID may be set while PRX_ID is Nothing, or the
        ''' reverse.
        ''' </summary>
        Private Part_IDField As System.Nullable(Of System.Guid)

        ''' <summary>
        ''' No precedence among ProrationCd, ProrationOverrideCd and ProrationReissueOverrideCd is
        ''' applied in this class; all three are stored side by side.
        ''' </summary>
        Private ProrationCdField As String

        ''' <summary>
        ''' Setting this override leaves ProrationCd unchanged.
        ''' </summary>
        Private ProrationOverrideCdField As String

        ''' <summary>
        ''' Not tied to ReissuedFIIn here; it may hold a value while that flag is False.
        ''' </summary>
        Private ProrationReissueOverrideCdField As String

        ''' <summary>
        ''' No link to RebateProcDt from any amount member is kept in this class.
        ''' </summary>
        Private RebateProcDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' RedemptionAmt may be set without RedemptionDt, and a negative amount is not rejected.
        ''' </summary>
        Private RedemptionAmtField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' RedemptionDt may fall before CreateDt or after ExpirationDt; nothing here checks either.
        ''' </summary>
        Private RedemptionDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' ReissuedFIIn does not require OriginalFINr to be set, nor the reverse.
        ''' </summary>
        Private ReissuedFIInField As Boolean

        ''' <summary>
        ''' Independent of Vend_ID here; True is accepted while Vend_ID is Nothing.
        ''' </summary>
        Private ReissuedToVendorInField As Boolean

        Private SFI_IDField As System.Guid

        Private Stfp_IDField As System.Guid

        ''' <summary>
        ''' When Nothing, Vend_ID travels as nil, unlike the non-nullable IDs, which always carry a
        ''' Guid.
        ''' </summary>
        Private Vend_IDField As System.Nullable(Of System.Guid)

        ''' <summary>
        ''' VoidDt may be set without VoidReasonCd, and a reason code may be set without a date.
        ''' </summary>
        Private VoidDtField As System.Nullable(Of System.DateTimeOffset)

        Private VoidReasonCdField As String

        ''' <summary>
        ''' With no explicit Name, each element takes its property's name, and with no IsRequired, a
        ''' missing element leaves its field at the default; this holds for every member below.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property AvgPriceAmt() As System.Nullable(Of Decimal)
            Get
                ' The getters return the stored field directly, with no validation, copying or
                ' change notification, and DebuggerStepThrough on the class makes the debugger
                ' step over them.
                Return Me.AvgPriceAmtField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                ' Assigning Nothing clears the average price instead of setting it to 0.
                Me.AvgPriceAmtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BankExtractCtr() As Short
            Get
                ' Returns the counter as stored; nothing in this class increments it.
                Return Me.BankExtractCtrField
            End Get
            Set(ByVal value As Short)
                ' Any Short, negatives included, is accepted; BankExtractCtr + 1 evaluates as
                ' Integer, so storing it needs CShort, which throws OverflowException for 32768.
                Me.BankExtractCtrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BankExtractDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.BankExtractDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                ' The value keeps whatever offset it carries; no conversion to UTC happens here.
                Me.BankExtractDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BankExtractIn() As Boolean
            Get
                Return Me.BankExtractInField
            End Get
            Set(ByVal value As Boolean)
                Me.BankExtractInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BankPayRequestDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.BankPayRequestDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.BankPayRequestDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BankRejectAmt() As System.Nullable(Of Decimal)
            Get
                Return Me.BankRejectAmtField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                ' Nothing and 0D are different values here, and a reader summing rejected amounts
                ' must decide how to treat Nothing.
                Me.BankRejectAmtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BankRejectCd() As String
            Get
                Return Me.BankRejectCdField
            End Get
            Set(ByVal value As String)
                ' Stored as given, with no trimming or case change.
                Me.BankRejectCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property BankRejectDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.BankRejectDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.BankRejectDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property CashValueVoucherIn() As Boolean
            Get
                Return Me.CashValueVoucherInField
            End Get
            Set(ByVal value As Boolean)
                Me.CashValueVoucherInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property CheckMailedRsnCd() As String
            Get
                Return Me.CheckMailedRsnCdField
            End Get
            Set(ByVal value As String)
                Me.CheckMailedRsnCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Cln_ID() As System.Guid
            Get
                Return Me.Cln_IDField
            End Get
            Set(ByVal value As System.Guid)
                ' Any Guid is accepted; no check against other IDs is made.
                Me.Cln_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ComplianceBuyIn() As Boolean
            Get
                Return Me.ComplianceBuyInField
            End Get
            Set(ByVal value As Boolean)
                Me.ComplianceBuyInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property CreateDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.CreateDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.CreateDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property DBSource() As String
            Get
                Return Me.DBSourceField
            End Get
            Set(ByVal value As String)
                Me.DBSourceField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property DirectShipIn() As Boolean
            Get
                Return Me.DirectShipInField
            End Get
            Set(ByVal value As Boolean)
                Me.DirectShipInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ExpirationDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.ExpirationDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.ExpirationDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FISeqNr() As Byte
            Get
                Return Me.FISeqNrField
            End Get
            Set(ByVal value As Byte)
                ' The setter takes a Byte, so any range failure happens in the caller's
                ' conversion, before this setter runs.
                Me.FISeqNrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FI_Nr() As String
            Get
                Return Me.FI_NrField
            End Get
            Set(ByVal value As String)
                ' Stored as given; whitespace and leading zeros survive.
                Me.FI_NrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property FirstUseDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.FirstUseDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.FirstUseDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                ' Replacing ID does not touch the groupings whose FI_ID may refer to the old
                ' value.
                Me.IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                ' The value keeps its DateTime.Kind; nothing converts it to local time or UTC.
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
        Public Property LastUseDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.LastUseDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.LastUseDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property MFIGroupingDeletedList() As MFIGrouping()
            Get
                ' Returns the same array that is stored, so changing an element through the result
                ' changes this instance; check for Nothing before reading Length.
                Return Me.MFIGroupingDeletedListField
            End Get
            Set(ByVal value As MFIGrouping())
                ' Stores the reference itself, so later changes the caller makes to that array
                ' show up here.
                Me.MFIGroupingDeletedListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property MFIGroupingList() As MFIGrouping()
            Get
                ' As with the deleted list, this may be Nothing, and the array returned is the
                ' stored one.
                Return Me.MFIGroupingListField
            End Get
            Set(ByVal value As MFIGrouping())
                ' Assigning a new array replaces the whole list; nothing is merged with or moved
                ' into MFIGroupingDeletedList.
                Me.MFIGroupingListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property MailedIn() As Boolean
            Get
                Return Me.MailedInField
            End Get
            Set(ByVal value As Boolean)
                Me.MailedInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property NotToExceedAmt() As System.Nullable(Of Decimal)
            Get
                Return Me.NotToExceedAmtField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                Me.NotToExceedAmtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property OriginalFINr() As String
            Get
                Return Me.OriginalFINrField
            End Get
            Set(ByVal value As String)
                Me.OriginalFINrField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property PRX_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.PRX_IDField
            End Get
            Set(ByVal value As System.Nullable(Of System.Guid))
                ' Assigning Nothing clears the ID; HasValue then returns False.
                Me.PRX_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Part_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.Part_IDField
            End Get
            Set(ByVal value As System.Nullable(Of System.Guid))
                Me.Part_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ProrationCd() As String
            Get
                Return Me.ProrationCdField
            End Get
            Set(ByVal value As String)
                ' No allowed values are checked, so an unknown code is stored like a known one.
                Me.ProrationCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ProrationOverrideCd() As String
            Get
                Return Me.ProrationOverrideCdField
            End Get
            Set(ByVal value As String)
                ' Setting this does not clear ProrationReissueOverrideCd either.
                Me.ProrationOverrideCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ProrationReissueOverrideCd() As String
            Get
                Return Me.ProrationReissueOverrideCdField
            End Get
            Set(ByVal value As String)
                Me.ProrationReissueOverrideCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property RebateProcDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.RebateProcDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.RebateProcDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property RedemptionAmt() As System.Nullable(Of Decimal)
            Get
                Return Me.RedemptionAmtField
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                ' Not compared with NotToExceedAmt or BankRejectAmt on assignment.
                Me.RedemptionAmtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property RedemptionDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.RedemptionDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                Me.RedemptionDtField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ReissuedFIIn() As Boolean
            Get
                Return Me.ReissuedFIInField
            End Get
            Set(ByVal value As Boolean)
                Me.ReissuedFIInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ReissuedToVendorIn() As Boolean
            Get
                Return Me.ReissuedToVendorInField
            End Get
            Set(ByVal value As Boolean)
                Me.ReissuedToVendorInField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property SFI_ID() As System.Guid
            Get
                Return Me.SFI_IDField
            End Get
            Set(ByVal value As System.Guid)
                ' Non-nullable, so SFI_ID cannot be cleared; a new Guid must be assigned instead.
                Me.SFI_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Stfp_ID() As System.Guid
            Get
                Return Me.Stfp_IDField
            End Get
            Set(ByVal value As System.Guid)
                ' Stfp_ID and InsertStfpID are set by separate calls and never copied from one to
                ' the other.
                Me.Stfp_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Vend_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.Vend_IDField
            End Get
            Set(ByVal value As System.Nullable(Of System.Guid))
                ' Setting Vend_ID does not change ReissuedToVendorIn or DirectShipIn.
                Me.Vend_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property VoidDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.VoidDtField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTimeOffset))
                ' Assigning a VoidDt changes no other member; for example, RedemptionAmt stays as
                ' it was.
                Me.VoidDtField = value
            End Set
        End Property

        ''' <summary>
        ''' VoidReasonCd is the last member in ordinal order, so its element comes after VoidDt in
        ''' the serialized form.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property VoidReasonCd() As String
            Get
                ' Returns Nothing when no reason was sent, as opposed to an empty string.
                Return Me.VoidReasonCdField
            End Get
            Set(ByVal value As String)
                ' Stored as given; clearing VoidDt does not clear this code.
                Me.VoidReasonCdField = value
            End Set
        End Property

    End Class

End Namespace
