' Carries one income-guideline row for a family size as a data contract: an annual figure, its
' monthly, twice-monthly, bi-weekly and weekly counterparts, and the effective date in three
' forms.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
<DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="IncomeGuidelineRO", namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")>
Public Class IncomeGuidelineRO
    Inherits WICBusinessObject

    ''' <summary>
    ''' Each amount is a separate member; nothing here derives one from another, so a sender must
    ''' fill all five consistently.
    ''' </summary>
    <DataMember()>
    Public Property AnnualAmt As Decimal

    <DataMember()>
    Public Property MonthlyAmt As Decimal

    <DataMember()>
    Public Property TwiceMonthlyAmt As Decimal

    <DataMember()>
    Public Property BiWeeklyAmt As Decimal

    <DataMember()>
    Public Property WeeklyAmt As Decimal

    ''' <summary>
    ''' EffectiveDt, EffectiveDtAsSaved and EffectiveDtDate are independent members, and no code in
    ''' this class keeps them in step.
    ''' </summary>
    <DataMember()>
    Public Property EffectiveDt As DateTimeOffset

    <DataMember()>
    Public Property EffectiveDtAsSaved As DateTimeOffset

    <DataMember()>
    Public Property EffectiveDtDate As Date

    ''' <summary>
    ''' Int16, so the family size runs up to 32767.
    ''' </summary>
    <DataMember()>
    Public Property FamilySizeQt As Int16

    <DataMember()>
    Public Property ID As System.Guid

End Class

End Namespace
