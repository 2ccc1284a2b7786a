Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects

''' <summary>
''' The wire name and namespace are fixed here. Renaming or moving the class leaves the contract
''' alone, but editing either string breaks existing clients. With no Order on the members, they
''' serialize alphabetically after the base class members, whatever their order in the source.
''' </summary>
<DataContract(Name:="GrowthData", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class GrowthData
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' Members carry no Name, so each property name is its wire name, and renaming one makes older
    ''' payloads drop that value silently. No member is IsRequired, so an omitted decimal arrives as
    ''' 0 and an omitted string as Nothing.
    ''' </summary>
    <DataMember()> _
    Public Property ChartTypeCd As String
    <DataMember()> _
    Public Property ChartVariableQt As Decimal
    <DataMember()> _
    Public Property ID As Guid
    ''' <summary>
    ''' Guid is a structure, so an ID that was never set reads as Guid.Empty, not Nothing.
    ''' </summary>
    <DataMember()> _
    Public Property InsertDt As DateTime
    <DataMember()> _
    Public Property InsertStfpID As Guid
    <DataMember()> _
    Public Property LQt As Decimal
    <DataMember()> _
    Public Property MQt As Decimal
    <DataMember()> _
    Public Property Percentile03Qt As Decimal
    <DataMember()> _
    Public Property Percentile05Qt As Decimal
    <DataMember()> _
    Public Property Percentile10Qt As Decimal
    <DataMember()> _
    Public Property Percentile25Qt As Decimal
    <DataMember()> _
    Public Property Percentile50Qt As Decimal
    <DataMember()> _
    Public Property Percentile75Qt As Decimal
    <DataMember()> _
    Public Property Percentile85Qt As Nullable(Of Decimal)
    <DataMember()> _
    Public Property Percentile90Qt As Decimal
    <DataMember()> _
    Public Property Percentile95Qt As Decimal
    <DataMember()> _
    Public Property Percentile97Qt As Decimal
    <DataMember()> _
    Public Property SQt As Decimal
    <DataMember()> _
    Public Property SexCd As String

End Class

<DataContract(Name:="NutritionEducationTopic", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class NutritionEducationTopic
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' This indicator and the other In properties are three-state: Nothing is distinct from False.
    ''' </summary>
    <DataMember()> _
    Public Property BreastfeedingIn As Nullable(Of Boolean)

    <DataMember()> _
    Public Property ChildIn As Nullable(Of Boolean)

    ''' <summary>
    ''' Byte holds 0 to 255, so assigning 256 from an Integer throws OverflowException unless
    ''' integer overflow checks are turned off. NutritionEdClass uses Short for the same name, so
    ''' values do not always carry across.
    ''' </summary>
    <DataMember()> _
    Public Property DisplaySeqNr As Byte

    <DataMember()> _
    Public Property ID As Guid

    <DataMember()> _
    Public Property InfantIn As Nullable(Of Boolean)

    <DataMember()> _
    Public Property InsertDt As DateTime

    <DataMember()> _
    Public Property InsertStfpID As Guid

    <DataMember()> _
    Public Property ModifyDt As DateTime

    <DataMember()> _
    Public Property ModifyStfpID As Guid

    <DataMember()> _
    Public Property Name As String

    <DataMember()> _
    Public Property NotBreastfeedingIn As Nullable(Of Boolean)

    <DataMember()> _
    Public Property PregnantIn As Nullable(Of Boolean)

    <DataMember()> _
    Public Property Status As String

End Class

<DataContract(Name:="NutritionEdClass", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class NutritionEdClass
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    <DataMember()> _
    Public Property DisplaySeqNr As Short

    <DataMember()> _
    Public Property ID As Guid

    <DataMember()> _
    Public Property InsertDt As DateTime

    <DataMember()> _
    Public Property InsertStfpID As Guid

    ''' <summary>
    ''' Nothing is allowed here, so test HasValue before reading Value.
    ''' </summary>
    <DataMember()> _
    Public Property LA_ID As Nullable(Of Guid)

    <DataMember()> _
    Public Property ModifyDt As DateTime

    <DataMember()> _
    Public Property ModifyStfpID As Guid

    <DataMember()> _
    Public Property Name As String

    <DataMember()> _
    Public Property Status As String

End Class

''' <summary>
''' The pay period amounts are separate members. Nothing here computes MonthlyAmt from AnnualAmt, so
''' a row can hold amounts that disagree.
''' </summary>
<DataContract(Name:="IncomeGuideline", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class IncomeGuideline
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' Gets or sets the annual amount.
    ''' </summary>
    <DataMember()> _
    Public Property AnnualAmt As Decimal

    ''' <summary>
    ''' Gets or sets the monthly amount.
    ''' </summary>
    <DataMember()> _
    Public Property MonthlyAmt As Decimal

    ''' <summary>
    ''' Gets or sets the twice monthly amount.
    ''' </summary>
    <DataMember()> _
    Public Property TwiceMonthlyAmt As Decimal

    ''' <summary>
    ''' Gets or sets the bi-weekly amount.
    ''' </summary>
    <DataMember()> _
    Public Property BiWeeklyAmt As Decimal

    ''' <summary>
    ''' Gets or sets the weekly amount.
    ''' </summary>
    <DataMember()> _
    Public Property WeeklyAmt As Decimal

    ''' <summary>
    ''' Gets or sets the effective date.
    ''' </summary>
    <DataMember()> _
    Public Property EffectiveDt As DateTimeOffset

    ''' <summary>
    ''' The three effective date members are independent auto properties. Nothing in this class
    ''' derives one from another or keeps them in step, so each is set on its own.
    ''' </summary>
    <DataMember()> _
    Public Property EffectiveDtAsSaved As DateTimeOffset

    ''' <summary>
    ''' Gets or sets the effective date.
    ''' </summary>
    <DataMember()> _
    Public Property EffectiveDtDate As DateTime

    ''' <summary>
    ''' Gets or sets the family size.
    ''' </summary>
    <DataMember()> _
    Public Property FamilySizeQt As Short

    ''' <summary>
    ''' Gets or sets the ID.
    ''' </summary>
    <DataMember()> _
    Public Property ID As Guid

    ''' <summary>
    ''' Gets or sets the insert date.
    ''' </summary>
    <DataMember()> _
    Public Property InsertDt As DateTime

    ''' <summary>
    ''' Gets or sets the insert staff person ID.
    ''' </summary>
    <DataMember()> _
    Public Property InsertStfpID As Guid

    ''' <summary>
    ''' Gets or sets the modify date.
    ''' </summary>
    <DataMember()> _
    Public Property ModifyDt As DateTime

    ''' <summary>
    ''' Gets or sets the modify staff person ID.
    ''' </summary>
    <DataMember()> _
    Public Property ModifyStfpID As Guid


End Class

''' <summary>
''' FTE is nullable, so a missing figure stays distinct from 0 FTE.
''' </summary>
<DataContract(Name:="ClinicStaffing", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class ClinicStaffing
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' Gets or sets the clinic ID
    ''' </summary>
    <DataMember()> _
    Public Property Cln_ID As Guid

    ''' <summary>
    ''' Free text with no length or content limit in this contract.
    ''' </summary>
    <DataMember()> _
    Public Property Explanation As String

    ''' <summary>
    ''' Gets or sets the FTE count
    ''' </summary>
    <DataMember()> _
    Public Property FTE As Nullable(Of Decimal)

    ''' <summary>
    ''' Gets or sets the ID.
    ''' </summary>
    <DataMember()> _
    Public Property ID As Guid

    ''' <summary>
    ''' Gets or sets the insert date.
    ''' </summary>
    <DataMember()> _
    Public Property InsertDt As DateTime

    ''' <summary>
    ''' Gets or sets the insert staff person ID.
    ''' </summary>
    <DataMember()> _
    Public Property InsertStfpID As Guid

    ''' <summary>
    ''' Gets or sets the modify date.
    ''' </summary>
    <DataMember()> _
    Public Property ModifyDt As DateTime

    ''' <summary>
    ''' Gets or sets the modify staff person ID.
    ''' </summary>
    <DataMember()> _
    Public Property ModifyStfpID As Guid

    ''' <summary>
    ''' Gets or sets the staff type code
    ''' </summary>
    <DataMember()> _
    Public Property StaffTypeCd As String

End Class



<DataContract(Name:="ClinicEducator", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class ClinicEducator
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' Gets or sets the clinic ID
    ''' </summary>
    <DataMember()> _
    Public Property Cln_ID As Guid

    ''' <summary>
    ''' Gets or sets the ID.
    ''' </summary>
    <DataMember()> _
    Public Property ID As Guid

    ''' <summary>
    ''' Gets or sets the insert date.
    ''' </summary>
    <DataMember()> _
    Public Property InsertDt As DateTime

    ''' <summary>
    ''' Gets or sets the insert staff person ID.
    ''' </summary>
    <DataMember()> _
    Public Property InsertStfpID As Guid

    ''' <summary>
    ''' Gets or sets the modify date.
    ''' </summary>
    <DataMember()> _
    Public Property ModifyDt As DateTime

    ''' <summary>
    ''' Gets or sets the modify staff person ID.
    ''' </summary>
    <DataMember()> _
    Public Property ModifyStfpID As Guid

    ''' <summary>
    ''' Gets or sets the Nutrition Ed Name
    ''' </summary>
    <DataMember()> _
    Public Property Name As String

    <DataMember()> _
    Public Property Status As String

End Class

''' <summary>
''' This is a separate contract with its own wire name, so a ClinicEducator payload does not
''' deserialize as this type. It carries none of the insert or modify audit members.
''' </summary>
<DataContract(Name:="ClinicEducatorReadOnly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class ClinicEducatorReadOnly
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' Gets or sets the clinic ID
    ''' </summary>
    <DataMember()> _
    Public Property Cln_ID As Guid

    ''' <summary>
    ''' Gets or sets the ID.
    ''' </summary>
    <DataMember()> _
    Public Property ID As Guid

    ''' <summary>
    ''' Gets or sets the Nutrition Ed Name
    ''' </summary>
    <DataMember()> _
    Public Property Name As String

    <DataMember()> _
    Public Property Status As String

End Class

<DataContract(Name:="BFPeerCounselor", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class BFPeerCounselor
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    ''' <summary>
    ''' The phone parts and ZipCode are strings, which keeps leading zeros that a numeric type would
    ''' drop.
    ''' </summary>
    <DataMember()> _
    Public Property AlternateAreaCode As String

    <DataMember()> _
    Public Property AlternatePhoneNr As String

    <DataMember()> _
    Public Property AlternatePhoneTypeCd As String

    ''' <summary>
    ''' Deleted details travel in their own array, apart from BFPeerCounselorDetailList. An array a
    ''' client omits deserializes as Nothing, not as an empty array, so check before iterating.
    ''' </summary>
    <DataMember()> _
    Public Property BFPeerCounselorDetailDeletedList As BFPeerCounselorDetail()

    <DataMember()> _
    Public Property BFPeerCounselorDetailList As BFPeerCounselorDetail()

    <DataMember()> _
    Public Property BreastFeedingEdCd As String

    <DataMember()> _
    Public Property City As String

    <DataMember()> _
    Public Property EducationLevelCd As String

    <DataMember()> _
    Public Property ID As Guid

    <DataMember()> _
    Public Property InsertDt As DateTime

    <DataMember()> _
    Public Property InsertStfpID As Guid

    <DataMember()> _
    Public Property LanguageCd As String

    <DataMember()> _
    Public Property ModifyDt As DateTime

    <DataMember()> _
    Public Property ModifyStfpID As Guid

    <DataMember()> _
    Public Property Notes As String

    ''' <summary>
    ''' As with the detail arrays, either participant count array may arrive as Nothing.
    ''' </summary>
    <DataMember()> _
    Public Property ParticipantCountDeletedList As ParticipantCount()

    <DataMember()> _
    Public Property ParticipantCountList As ParticipantCount()

    <DataMember()> _
    Public Property PrimaryAreaCode As String

    <DataMember()> _
    Public Property PrimaryPhoneNr As String

    <DataMember()> _
    Public Property PrimaryPhoneTypeCd As String

    ''' <summary>
    ''' As in IncomeGuideline, the three recorded date members are set independently of one another.
    ''' </summary>
    <DataMember()> _
    Public Property RecordedDt As DateTimeOffset

    <DataMember()> _
    Public Property RecordedDtAsSaved As DateTimeOffset

    <DataMember()> _
    Public Property RecordedDtDate As DateTime

    <DataMember()> _
    Public Property Stfp_ID As Guid


    <DataMember()> _
    Public Property ZipCode As String

End Class

<DataContract(Name:="BFPeerCounselorDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
Public Class BFPeerCounselorDetail
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    <DataMember()> _
    Public Property BFPeerCounselor_ID As Guid

    ''' <summary>
    ''' Both dates are nullable, so a detail can lack either one. Nothing in this class checks that
    ''' DeactivationDt falls after EffectiveDt.
    ''' </summary>
    <DataMember()> _
    Public Property DeactivationDt As Nullable(Of DateTimeOffset)

    <DataMember()> _
    Public Property DeactivationDtAsSaved As Nullable(Of DateTimeOffset)

    <DataMember()> _
    Public Property DeactivationDtDate As Nullable(Of DateTime)

    <DataMember()> _
    Public Property EffectiveDt As Nullable(Of DateTimeOffset)

    <DataMember()> _
    Public Property EffectiveDtAsSaved As Nullable(Of DateTimeOffset)

    <DataMember()> _
    Public Property EffectiveDtDate As Nullable(Of DateTime)

    <DataMember()> _
    Public Property ID As Guid

    <DataMember()> _
    Public Property InsertDt As DateTime

    <DataMember()> _
    Public Property InsertStfpID As Guid

    <DataMember()> _
    Public Property ModifyDt As DateTime

    <DataMember()> _
    Public Property ModifyStfpID As Guid

End Class

End Namespace
