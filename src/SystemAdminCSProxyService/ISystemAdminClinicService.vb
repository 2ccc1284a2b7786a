' Declares the contract for a clinic system-administration service whose members exchange dataset
' entity types from the imported business-objects namespace. Most areas pair a parameterless Get
' with a Save that takes an entity and returns the same type, so a caller can load a dataset, edit
' it and pass it back in one round trip. Many read methods also have an overload that adds a
' Boolean suppressRelogin flag. Several areas expose a separate read-only entity type next to the
' editable one, and those types cannot be swapped between the two sets of calls.
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

Namespace SystemAdminCSProxyService
''' <summary>
''' A class implementing this interface must supply each overload as its own member, because an
''' interface cannot give a default for the shorter form.
''' </summary>
Public Interface ISystemAdminClinicService


    Function GetIncomeGuidelines() As IncomeGuidelinesDatasetEntity
    Function SaveIncomeGuidelines(ByVal entity As IncomeGuidelinesDatasetEntity) As IncomeGuidelinesDatasetEntity

    Function GetInterviewStarters() As InterviewStartersDatasetEntity
    ''' <summary>
    ''' This overload differs from the parameterless one only by the flag. The contract fixes just
    ''' its type, so what it suppresses is left to the implementing class.
    ''' </summary>
    Function GetInterviewStarters(ByVal suppressRelogin As Boolean) As InterviewStartersDatasetEntity
    Function SaveInterviewStarters(ByVal entity As InterviewStartersDatasetEntity) As InterviewStartersDatasetEntity

    Function GetNutritionEducationTopics() As NutritionEdTopicsDatasetEntity
    Function SaveNutritionEducationTopics(ByVal entity As NutritionEdTopicsDatasetEntity) As NutritionEdTopicsDatasetEntity

    ''' <summary>
    ''' The matching GetNutritionEducationTitles is declared further down, and it returns the same
    ''' entity type that this Save accepts.
    ''' </summary>
    Function SaveNutritionEducationTitles(ByVal entity As NutritionEducationTitlesDatasetEntity) As NutritionEducationTitlesDatasetEntity

    Function GetProgramParticipation() As ProgramParticipationDatasetEntity
    Function GetProgramParticipation(ByVal suppressRelogin As Boolean) As ProgramParticipationDatasetEntity
    Function SaveProgramParticipation(ByVal entity As ProgramParticipationDatasetEntity) As ProgramParticipationDatasetEntity

    Function GetOrganization() As OrganizationDatasetEntity
    Function SaveOrganization(ByVal entity As OrganizationDatasetEntity) As OrganizationDatasetEntity

    Function GetRisk() As RiskDatasetEntity
    Function GetRisk(ByVal suppressRelogin As Boolean) As RiskDatasetEntity
    Function SaveRisk(ByVal entity As RiskDatasetEntity) As RiskDatasetEntity
    Function GetNETopicPamphlets() As NETopicPamphletsDatasetEntity
    Function SaveNETopicPamphlets(ByVal entity As NETopicPamphletsDatasetEntity) As NETopicPamphletsDatasetEntity
    ''' <summary>
    ''' The read-only topics come back as NutritionEducationTopicsDatasetEntity, a different type
    ''' from the NutritionEdTopicsDatasetEntity used by the editable pair. Its result therefore
    ''' cannot be handed to SaveNutritionEducationTopics.
    ''' </summary>
    Function GetReadonlyNutritionEducationTopics() As NutritionEducationTopicsDatasetEntity
    Function GetReadonlyNutritionEducationTopics(ByVal suppressRelogin As Boolean) As NutritionEducationTopicsDatasetEntity

    Function GetNutritionEducationSubTopicDatasetEntity() As NutritionEducationSubTopicDatasetEntity
    Function SaveNutritionEducationSubTopic(ByVal entity As NutritionEducationSubTopicDatasetEntity) As NutritionEducationSubTopicDatasetEntity

    'SurveyService
    Function GetSurveys() As SurveyReadonlyDatasetEntity
    Function GetSurveys(ByVal suppressRelogin As Boolean) As SurveyReadonlyDatasetEntity
    ''' <summary>
    ''' A single survey is addressed by Guid and returns the editable entity, while GetSurveys
    ''' returns the read-only list type.
    ''' </summary>
    Function GetSurvey(ByVal Id As Guid) As SurveyDatasetEntity
    ''' <summary>
    ''' The Id is passed separately from the entity, so the caller supplies both the key and the
    ''' edited data.
    ''' </summary>
    Function SaveSurvey(ByVal Id As Guid, ByVal entity As SurveyDatasetEntity) As SurveyDatasetEntity
    ''' <summary>
    ''' This returns the same type SaveSurvey accepts, which gives a caller an entity to fill in
    ''' before its first save.
    ''' </summary>
    Function GetNewSurvey() As SurveyDatasetEntity
    ''' <summary>
    ''' Integer? and Nullable(Of Short) are both nullable value types, so the clinic, agency and
    ''' date filters can each be passed as Nothing. Because localAgencyID is a Short, an agency
    ''' number above 32767 cannot be passed.
    ''' </summary>
    Function GetSurveySearchResults(surveyName As String, clinicID As Integer?, localAgencyID As Nullable(Of Short), startDate As Nullable(Of Date), endDate As Nullable(Of Date)) As SurveySearchResultsDatasetEntity

    'End SurveyService
    '   Clinic Maintenance

    Function GetWaitList() As WaitlistDatasetEntity
    Function GetWaitList(ByVal suppressRelogin As Boolean) As WaitlistDatasetEntity
    Function SaveWaitList(ByVal entity As WaitlistDatasetEntity) As WaitlistDatasetEntity

    Function GetSignaturepad() As SignaturePadDatasetEntity
    Function SaveSignaturepad(ByVal entity As SignaturePadDatasetEntity) As SignaturePadDatasetEntity
    ''' <summary>
    ''' This is a lookup by a type code and a language code. It returns the same editable entity as
    ''' GetSignaturepad rather than the read-only prompt type.
    ''' </summary>
    Function GetSignaturePadTextByCode(ByVal typeCode As String, ByVal languageCode As String) As SignaturePadDatasetEntity
    Function GetSignaturePadPrompts() As SignaturePadPromptReadonlyDatasetEntity
    Function GetSignaturePadPrompts(ByVal suppressRelogin As Boolean) As SignaturePadPromptReadonlyDatasetEntity


    ''' <summary>
    ''' The plural read takes a user id and returns the read-only type, spelled ClinicEdudator as it
    ''' stands. The singular GetClinicEducator takes no argument and returns the editable entity.
    ''' </summary>
    Function GetClinicEducators(ByVal userId As String) As ClinicEdudatorReadOnlyDatasetEntity
    Function GetClinicEducators(ByVal userId As String, ByVal suppressRelogin As Boolean) As ClinicEdudatorReadOnlyDatasetEntity
    Function GetClinicEducator() As ClinicEducatorDatasetEntity
    Function SaveClinicEducator(ByVal entity As ClinicEducatorDatasetEntity) As ClinicEducatorDatasetEntity

    Function GetBFPCs() As BFPCReadOnlyDatasetEntity
    Function GetBFPCs(ByVal suppressRelogin As Boolean) As BFPCReadOnlyDatasetEntity
    Function GetBFPCSetup() As BFPCSetupDatasetEntity
    Function SaveBFPCSetup(ByVal entity As BFPCSetupDatasetEntity) As BFPCSetupDatasetEntity
    Function GetBFPCDocumentation() As BFPCDocumentationDatasetEntity
    Function GetBFPCDocumentation(ByVal suppressRelogin As Boolean) As BFPCDocumentationDatasetEntity
    Function SaveBFPCDocumentation(ByVal entity As BFPCDocumentationDatasetEntity) As BFPCDocumentationDatasetEntity

    Function GetOrganizations() As OrganizationReadOnlyDatasetEntity
    Function GetOrganizations(ByVal suppressRelogin As Boolean) As OrganizationReadOnlyDatasetEntity

    Function GetGrowthData() As GrowthDataDatasetEntity
    Function GetGrowthData(ByVal suppressRelogin As Boolean) As GrowthDataDatasetEntity

    Function GetClinicStaffing() As ClinicStaffingProfileDatasetEntity
    Function SaveClinicStaffing(ByVal entity As ClinicStaffingProfileDatasetEntity) As ClinicStaffingProfileDatasetEntity
    'End   Clinic Maintenance  

    Function GetBloodWorkRiskValues() As BloodWorkRiskValueDataSetEntity
    Function GetBloodWorkRiskValues(ByVal suppressRelogin As Boolean) As BloodWorkRiskValueDataSetEntity

    Function GetIncomeGuidelinesReadOnly() As IncomeGuidelinesReadOnlyDatasetEntity
    Function GetIncomeGuidelinesReadOnly(ByVal suppressRelogin As Boolean) As IncomeGuidelinesReadOnlyDatasetEntity

    Function GetHotCardReasons() As HotCardReasonDatasetEntity
    Function GetHotCardReasons(ByVal suppressRelogin As Boolean) As HotCardReasonDatasetEntity

    Function GetFMGrowingSeason(ByVal stateAbbreviation As String) As FMGrowingSeasonDatasetEntity
    ''' <summary>
    ''' The state abbreviation travels with the entity here, just as it is passed to
    ''' GetFMGrowingSeason.
    ''' </summary>
    Function SaveFMGrowingSeason(ByVal entity As FMGrowingSeasonDatasetEntity, ByVal stateAbbreviation As String) As FMGrowingSeasonDatasetEntity
    Function GetFMGrowingSeasonReadonly() As FMGrowingSeasonReadonlyDatasetEntity
    Function GetFMGrowingSeasonReadonly(ByVal suppressRelogin As Boolean) As FMGrowingSeasonReadonlyDatasetEntity

    ''' <summary>
    ''' Unlike its neighbours, this returns a plain Integer from an id type string, a clinic Guid
    ''' and a count.
    ''' </summary>
    Function GetClinicRosterIds(idType As String, ClnID As Guid, count As Integer) As Integer
    Function SaveEmergencyPrep(ByVal entity As EmergencyPrepDataSetEntity) As EmergencyPrepDataSetEntity

    Function GetNutritionEducationTitles() As NutritionEducationTitlesDatasetEntity

    Function GetFarmersMarketCount() As FarmerMarketCountDatasetEntity
    Function GetParticipantFarmerCount() As ParticipantFarmerCountDataSetEntity

    Function GetUIOutputTemplates() As UIOutputTemplateDatasetEntity
    Function GetUIOutputTemplates(ByVal suppressRelogin As Boolean) As UIOutputTemplateDatasetEntity
    Function GetVendorPeerGroup(ByVal vendId As Guid) As VendorPeerGroupDatasetEntity
    ''' <summary>
    ''' The merge call takes and returns the same MergeUtilityEntity, so its result comes back in
    ''' the type the caller sent.
    ''' </summary>
    Function MergeBenefitFamilyData(ByVal entity As MergeUtilityEntity) As MergeUtilityEntity

    Function GetCardREaderTexts() As CardReaderTextDatasetEntity
    Function SaveCardReaderTexts(ByVal entity As CardReaderTextDatasetEntity) As CardReaderTextDatasetEntity

    ''' <summary>
    ''' The read-only card reader texts use their own entity type, distinct from the editable
    ''' CardReaderTextDatasetEntity.
    ''' </summary>
    Function GetCardREaderTextsReadOnly() As CardReaderTextReadOnlyDatasetEntity
    Function GetCardREaderTextsReadOnly(ByVal suppressRelogin As Boolean) As CardReaderTextReadOnlyDatasetEntity
End Interface
End Namespace
