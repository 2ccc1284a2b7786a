' Defines two data contracts that travel together: a season record and its detail rows. The season
' holds book and check counts, eligibility flags, money and percentage figures, and process and
' season dates. It carries its detail rows in two separate arrays, one for current rows and one
' for deleted rows. Nothing in these classes checks the values against each other; each property
' is serialized exactly as set.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="FMGrowingSeasonReadonly", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class FMGrowingSeasonReadonly
    Inherits WICBusinessObject

    ''' <summary>
    ''' Int16, so the count runs from -32768 to 32767, while ChecksPerBookNr below is a Byte limited
    ''' to 0 through 255.
    ''' </summary>
    <DataMember()>
    Public Property BooksPerBoxNr As Int16

    <DataMember()>
    Public Property BreastfeedingIn As Boolean

    ''' <summary>
    ''' Nullable Decimal, so Nothing, meaning no amount, stays distinct from 0; the other nullable
    ''' figures and dates in this class work the same way.
    ''' </summary>
    <DataMember()>
    Public Property BudgetAmt As Decimal?

    <DataMember()>
    Public Property ChecksPerBookNr As Byte

    <DataMember()>
    Public Property Child_12to17In As Boolean

    <DataMember()>
    Public Property Child_18to23In As Boolean

    <DataMember()>
    Public Property Child_24to35In As Boolean

    <DataMember()>
    Public Property Child_36to47In As Boolean

    <DataMember()>
    Public Property Child_48to60In As Boolean

    <DataMember()>
    Public Property DeclinePercent As Decimal?

    <DataMember()>
    Public Property EstimatedAmt As Decimal?

    ''' <summary>
    ''' DateTimeOffset keeps the UTC offset with the value, so the same instant set from different
    ''' zones still compares equal.
    ''' </summary>
    <DataMember()>
    Public Property EstimatedDt As DateTimeOffset?

    <DataMember()>
    Public Property EstimatedPartCount As Integer?

    <DataMember()>
    Public Property ID As System.Guid

    <DataMember()>
    Public Property Infant_6to8In As Boolean

    <DataMember()>
    Public Property Infant_9to11In As Boolean

    ''' <summary>
    ''' Either array may be Nothing after deserialization if its element was nil, so callers need a
    ''' null check before they loop over it.
    ''' </summary>
    <DataMember()>
    Public Property LAFMDetailDeletedList As LAFMDetail()

    <DataMember()>
    Public Property LAFMDetailList As LAFMDetail()

    <DataMember()>
    Public Property NotBreastfeedingIn As Boolean

    <DataMember()>
    Public Property PregnantIn As Boolean

    <DataMember()>
    Public Property PricePerCheckAmt As Decimal

    <DataMember()>
    Public Property ProcessDt As DateTimeOffset?

    <DataMember()>
    Public Property ProcessIn As Boolean

    <DataMember()>
    Public Property RedemptionPercent As Decimal?

    ''' <summary>
    ''' Not nullable, so a missing start or end date reads back as DateTimeOffset.MinValue, not
    ''' Nothing.
    ''' </summary>
    <DataMember()>
    Public Property SeasonEndDt As DateTimeOffset

    <DataMember()>
    Public Property SeasonStartDt As DateTimeOffset

    <DataMember()>
    Public Property Status As String

End Class


''' <summary>
''' One detail row of the season above: a Guid pair with an optional starting and ending coupon
''' number.
''' </summary>
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="LAFMDetail", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class LAFMDetail
    Inherits WICBusinessObject

    ''' <summary>
    ''' Both coupon numbers are nullable, and nothing here requires the ending number to be at least
    ''' the starting one.
    ''' </summary>
    <DataMember()>
    Public Property EndingCouponNr As Integer?

    <DataMember()>
    Public Property FMGS_ID As Guid

    <DataMember()>
    Public Property LA_ID As Guid

    <DataMember()>
    Public Property StartingCouponNr As Integer?

End Class

End Namespace
