Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports Microsoft.Practices.CompositeUI
Imports System.ServiceModel
Imports System.ServiceModel.Channels

''' <summary>
''' Service client class. Every method forwards straight to the channel. It does no error handling,
''' so faults and communication errors reach the caller. DebuggerStepThrough makes the debugger step
''' over these members.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
Public Class SystemAdminClinicServicesServiceClient
    Inherits System.ServiceModel.ClientBase(Of ISystemAdminClinicServicesService)
    Implements ISystemAdminClinicServicesService

    ''' <summary>
    ''' Uses the endpoint in the config file for this contract. WCF throws if the config has no such
    ''' endpoint, or more than one.
    ''' </summary>
    Public Sub New()
        ' The constructor only builds the channel factory, so no network traffic happens until a
        ' contract method is called. After a timeout or communication error, the instance is left
        ' faulted and further calls on it throw. Callers then need a fresh instance rather than
        ' retrying on this one.
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The name must match an endpoint element name in the config file. SystemAdminClinicService
    ''' passes its _endPoint value here.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        ' The name is looked up when the instance is built, so a misspelled name shows up when the
        ' client is created, not on its first call.
        MyBase.New(endpointConfigurationName)
    End Sub

    ''' <summary>
    ''' The binding comes from the named config endpoint. The given address replaces the configured
    ''' one.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        ' The string is turned into an EndpointAddress, so it must be an absolute URI. A malformed
        ' string throws while the client is being constructed.
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' This works like the string overload, except that the caller builds the EndpointAddress, so
    ''' it can carry an identity or headers that a plain string cannot.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' Needs no config file entry. The caller supplies both the binding and the address.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        ' Nothing is read from configuration here, so the binding passed in alone decides
        ' timeouts, message size limits and security. Every contract method below behaves the same
        ' whichever constructor was used.
        MyBase.New(binding, remoteAddress)
    End Sub

    ''' <summary>
    ''' Each method below follows one pattern: its arguments go to the channel unchanged, and the
    ''' result is whatever the service sends back. Get methods take the session id first. A
    ''' Guid.Empty is sent like any other value, and this class makes no check on it. This load has
    ''' no save counterpart in this class.
    ''' </summary>
    Public Function GetBloodWorkRiskValues(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.BloodWorkRiskValueDataSetEntity Implements ISystemAdminClinicServicesService.GetBloodWorkRiskValues
        ' The first call through Channel opens the channel if it is not already open.
        Return MyBase.Channel.GetBloodWorkRiskValues(sessionId)
    End Function

    Public Function GetNETopicPamphlets(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NETopicPamphletsDatasetEntity Implements ISystemAdminClinicServicesService.GetNETopicPamphlets
        ' The dataset returned here is the same type that SaveNETopicPamphlets accepts, so a load,
        ' edit and save round trip starts with this method.
        Return MyBase.Channel.GetNETopicPamphlets(sessionId)
    End Function

    Public Function SaveNETopicPamphlets(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.NETopicPamphletsDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NETopicPamphletsDatasetEntity Implements ISystemAdminClinicServicesService.SaveNETopicPamphlets
        ' The return value is what the service sends back, and nothing here writes it into the
        ' argument. Callers that keep using the object they passed in will not see changes the
        ' service made.
        Return MyBase.Channel.SaveNETopicPamphlets(entity)
    End Function

    Public Function GetReadonlyNutritionEducationTopics(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationTopicsDatasetEntity Implements ISystemAdminClinicServicesService.GetReadonlyNutritionEducationTopics
        ' The result is NutritionEducationTopicsDatasetEntity, the same type as
        ' GetNutritionEducationTopicsWithPamphlets. It is not the NutritionEdTopicsDatasetEntity
        ' that SaveNutritionEducationTopics takes, so this data cannot be saved through this
        ' class.
        Return MyBase.Channel.GetReadonlyNutritionEducationTopics(sessionId)
    End Function

    ''' <summary>
    ''' The category string is passed through unchanged. This method also takes a session id, unlike
    ''' the save methods.
    ''' </summary>
    Public Function GetNutritionEducationTopicsWithPamphlets(ByVal sessionId As System.Guid, ByVal category As String) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationTopicsDatasetEntity Implements ISystemAdminClinicServicesService.GetNutritionEducationTopicsWithPamphlets
        Return MyBase.Channel.GetNutritionEducationTopicsWithPamphlets(sessionId, category)
    End Function

    Public Function GetNutritionEducationSubTopics(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationSubTopicDatasetEntity Implements ISystemAdminClinicServicesService.GetNutritionEducationSubTopics
        ' This pairs with SaveNutritionEducationSubTopics, which accepts this same
        ' NutritionEducationSubTopicDatasetEntity type.
        Return MyBase.Channel.GetNutritionEducationSubTopics(sessionId)
    End Function

    ''' <summary>
    ''' Save methods take only the entity, so the session id has to travel inside the entity.
    ''' </summary>
    Public Function SaveNutritionEducationSubTopics(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationSubTopicDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationSubTopicDatasetEntity Implements ISystemAdminClinicServicesService.SaveNutritionEducationSubTopics
        ' As with every save here, a Nothing entity is not caught in this method and is handed to
        ' the channel as it is.
        Return MyBase.Channel.SaveNutritionEducationSubTopics(entity)
    End Function

    Public Function GetNewSurvey(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.SurveyDatasetEntity Implements ISystemAdminClinicServicesService.GetNewSurvey
        ' The new survey comes back as SurveyDatasetEntity, the type SaveSurvey accepts. A new
        ' survey and one loaded with GetSurvey are therefore saved the same way.
        Return MyBase.Channel.GetNewSurvey(sessionId)
    End Function

    ''' <summary>
    ''' Every filter except the session id and survey name is nullable. Nothing is sent as an absent
    ''' value, and how the service treats it is up to the service.
    ''' </summary>
    Public Function GetSurveySearch(ByVal sessionId As System.Guid, ByVal surveyName As String, ByVal clinicID As System.Nullable(Of Integer), ByVal LocalAgencyID As System.Nullable(Of Short), ByVal startDate As System.Nullable(Of Date), ByVal endTime As System.Nullable(Of Date)) As TALMEBEX.Services.SystemAdministration.BusinessObjects.SurveySearchResultsDatasetEntity Implements ISystemAdminClinicServicesService.GetSurveySearch
        ' The arguments are positional, and startDate and endTime are both nullable dates, so
        ' swapping them still compiles but changes the search. LocalAgencyID is a Short and holds
        ' at most 32767, while clinicID is a full Integer.
        Return MyBase.Channel.GetSurveySearch(sessionId, surveyName, clinicID, LocalAgencyID, startDate, endTime)
    End Function

    Public Function GetWaitList(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.WaitlistDatasetEntity Implements ISystemAdminClinicServicesService.GetWaitList
        ' This returns the WaitlistDatasetEntity type that SaveWaitList accepts further down.
        Return MyBase.Channel.GetWaitList(sessionId)
    End Function

    ''' <summary>
    ''' Loads one survey by Id. GetNewSurvey takes no Id at all.
    ''' </summary>
    Public Function GetSurvey(ByVal sessionId As System.Guid, ByVal Id As Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.SurveyDatasetEntity Implements ISystemAdminClinicServicesService.GetSurvey
        ' A Guid.Empty Id is forwarded like any other value. This method does not treat it as a
        ' request for a new survey.
        Return MyBase.Channel.GetSurvey(sessionId, Id)
    End Function

    ''' <summary>
    ''' This returns the read-only list type, not the editable SurveyDatasetEntity that GetSurvey
    ''' returns.
    ''' </summary>
    Public Function GetSurveys(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.SurveyReadonlyDatasetEntity Implements ISystemAdminClinicServicesService.GetSurveys
        ' The read-only type does not fit SaveSurvey. To edit a survey picked from this list,
        ' reload it by its Id through GetSurvey.
        Return MyBase.Channel.GetSurveys(sessionId)
    End Function

    Public Function GetSignaturepad(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.SignaturePadDatasetEntity Implements ISystemAdminClinicServicesService.GetSignaturepad
        ' GetSignaturePadTextByCode returns this same SignaturePadDatasetEntity type, and
        ' SaveSignaturepad accepts it, so either load can feed a save.
        Return MyBase.Channel.GetSignaturepad(sessionId)
    End Function

    Public Function GetRisk(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.RiskDatasetEntity Implements ISystemAdminClinicServicesService.GetRisk
        ' This pairs with SaveRisk, which takes this RiskDatasetEntity type.
        Return MyBase.Channel.GetRisk(sessionId)
    End Function

    Public Function GetProgramParticipation(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ProgramParticipationDatasetEntity Implements ISystemAdminClinicServicesService.GetProgramParticipation
        ' This pairs with SaveProgramParticipation, which takes this same dataset type.
        Return MyBase.Channel.GetProgramParticipation(sessionId)
    End Function

    Public Function GetOrganization(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.OrganizationDatasetEntity Implements ISystemAdminClinicServicesService.GetOrganization
        Return MyBase.Channel.GetOrganization(sessionId)
    End Function

    ''' <summary>
    ''' This returns the read-only dataset type. GetOrganization returns the editable one used by
    ''' SaveOrganization.
    ''' </summary>
    Public Function GetOrganizations(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.OrganizationReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetOrganizations
        Return MyBase.Channel.GetOrganizations(sessionId)
    End Function
    Public Function GetGrowthData(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.GrowthDataDatasetEntity Implements ISystemAdminClinicServicesService.GetGrowthData
        ' No method in this class saves GrowthDataDatasetEntity, so growth data is only loaded
        ' here.
        Return MyBase.Channel.GetGrowthData(sessionId)
    End Function
    Public Function GetNutritionEducationTopics(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEdTopicsDatasetEntity Implements ISystemAdminClinicServicesService.GetNutritionEducationTopics
        ' The result type is NutritionEdTopicsDatasetEntity, which differs from the
        ' NutritionEducationTopicsDatasetEntity returned by the two other topic loads. Only this
        ' one matches SaveNutritionEducationTopics.
        Return MyBase.Channel.GetNutritionEducationTopics(sessionId)
    End Function
    Public Function GetNutritionEducationTitles(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationTitlesDatasetEntity Implements ISystemAdminClinicServicesService.GetNutritionEducationTitles
        ' This pairs with SaveNutritionEducationTitles, which takes this same dataset type.
        Return MyBase.Channel.GetNutritionEducationTitles(sessionId)
    End Function
    Public Function GetIncomeGuidelines(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelinesDatasetEntity Implements ISystemAdminClinicServicesService.GetIncomeGuidelines
        ' This returns the editable type that SaveIncomeGuidelines accepts.
        ' GetIncomeGuidelinesReadOnly returns a different type, and no save method here takes that
        ' one.
        Return MyBase.Channel.GetIncomeGuidelines(sessionId)
    End Function

#Region " ClinicEducator "
    Public Function GetClinicStaffingProfiles(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicStaffingProfileDatasetEntity Implements ISystemAdminClinicServicesService.GetClinicStaffingProfiles
        ' This pairs with SaveClinicStaffingProfiles, which takes this same dataset type.
        Return MyBase.Channel.GetClinicStaffingProfiles(sessionId)
    End Function

    Public Function GetClinicEducator(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicEducatorDatasetEntity Implements ISystemAdminClinicServicesService.GetClinicEducator
        ' This returns the editable ClinicEducatorDatasetEntity that SaveClinicEducator accepts,
        ' unlike the read-only list from GetClinicEducators.
        Return MyBase.Channel.GetClinicEducator(sessionId)
    End Function
    ''' <summary>
    ''' The return type name is spelled as the business objects define it, so it has to stay as
    ''' written.
    ''' </summary>
    Public Function GetClinicEducators(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicEdudatorReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetClinicEducators
        Return MyBase.Channel.GetClinicEducators(sessionId)
    End Function
#End Region

#Region "BFPC"

    Public Function GetBFPCSetup(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.BFPCSetupDatasetEntity Implements ISystemAdminClinicServicesService.GetBFPCSetup
        ' This pairs with SaveBFPCSetup in the second BFPC region, which takes this same type.
        Return MyBase.Channel.GetBFPCSetup(sessionId)
    End Function

    Public Function GetBFPCs(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.BFPCReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetBFPCs
        ' No save method in this class accepts this read-only list type.
        Return MyBase.Channel.GetBFPCs(sessionId)
    End Function

    Public Function GetBFPCDocumentation(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.BFPCDocumentationDatasetEntity Implements ISystemAdminClinicServicesService.GetBFPCDocumentation
        ' This pairs with SaveBFPCDocumentation, which takes this same dataset type.
        Return MyBase.Channel.GetBFPCDocumentation(sessionId)
    End Function

    Public Function GetInterviewStarters(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.InterviewStartersDatasetEntity Implements ISystemAdminClinicServicesService.GetInterviewStarters
        ' This pairs with SaveInterviewStarters, which takes this same dataset type.
        Return MyBase.Channel.GetInterviewStarters(sessionId)
    End Function

#End Region

    Public Function SaveWaitList(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.WaitlistDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.WaitlistDatasetEntity Implements ISystemAdminClinicServicesService.SaveWaitList
        ' The entity is the only argument, and a Nothing entity is handed to the channel
        ' unchecked. Use the returned entity, not the argument, afterwards.
        Return MyBase.Channel.SaveWaitList(entity)
    End Function

    ''' <summary>
    ''' The survey id is passed separately from the entity, in the same order as the contract.
    ''' </summary>
    Public Function SaveSurvey(ByVal id As System.Guid, ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.SurveyDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.SurveyDatasetEntity Implements ISystemAdminClinicServicesService.SaveSurvey
        ' This is the only save with two arguments. Its entity can come from either GetNewSurvey
        ' or GetSurvey, since both return SurveyDatasetEntity.
        Return MyBase.Channel.SaveSurvey(id, entity)
    End Function

    Public Function SaveSignaturepad(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.SignaturePadDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.SignaturePadDatasetEntity Implements ISystemAdminClinicServicesService.SaveSignaturepad
        ' This takes the dataset from GetSignaturepad or GetSignaturePadTextByCode, since both
        ' return this type.
        Return MyBase.Channel.SaveSignaturepad(entity)
    End Function

    Public Function SaveRisk(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.RiskDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.RiskDatasetEntity Implements ISystemAdminClinicServicesService.SaveRisk
        ' This takes the RiskDatasetEntity loaded by GetRisk.
        Return MyBase.Channel.SaveRisk(entity)
    End Function

    Public Function SaveProgramParticipation(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.ProgramParticipationDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ProgramParticipationDatasetEntity Implements ISystemAdminClinicServicesService.SaveProgramParticipation
        ' This takes the dataset loaded by GetProgramParticipation.
        Return MyBase.Channel.SaveProgramParticipation(entity)
    End Function

    Public Function SaveOrganization(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.OrganizationDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.OrganizationDatasetEntity Implements ISystemAdminClinicServicesService.SaveOrganization
        ' This takes the editable type from GetOrganization. The read-only list from
        ' GetOrganizations does not fit here.
        Return MyBase.Channel.SaveOrganization(entity)
    End Function
    Public Function SaveNutritionEducationTopics(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEdTopicsDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEdTopicsDatasetEntity Implements ISystemAdminClinicServicesService.SaveNutritionEducationTopics
        ' This accepts only NutritionEdTopicsDatasetEntity, the type from
        ' GetNutritionEducationTopics, not the one from the other topic loads.
        Return MyBase.Channel.SaveNutritionEducationTopics(entity)
    End Function
    Public Function SaveNutritionEducationTitles(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationTitlesDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.NutritionEducationTitlesDatasetEntity Implements ISystemAdminClinicServicesService.SaveNutritionEducationTitles
        ' This takes the dataset loaded by GetNutritionEducationTitles.
        Return MyBase.Channel.SaveNutritionEducationTitles(entity)
    End Function
    Public Function SaveIncomeGuidelines(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelinesDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelinesDatasetEntity Implements ISystemAdminClinicServicesService.SaveIncomeGuidelines
        ' This takes the editable type from GetIncomeGuidelines, not the read-only one.
        Return MyBase.Channel.SaveIncomeGuidelines(entity)
    End Function
    Public Function SaveClinicStaffingProfiles(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicStaffingProfileDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicStaffingProfileDatasetEntity Implements ISystemAdminClinicServicesService.SaveClinicStaffingProfiles
        ' This takes the dataset loaded by GetClinicStaffingProfiles.
        Return MyBase.Channel.SaveClinicStaffingProfiles(entity)
    End Function
    Public Function SaveClinicEducator(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicEducatorDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicEducatorDatasetEntity Implements ISystemAdminClinicServicesService.SaveClinicEducator
        ' This takes the editable type from GetClinicEducator. The read-only list from
        ' GetClinicEducators does not fit here.
        Return MyBase.Channel.SaveClinicEducator(entity)
    End Function
#Region "BFPC"
    ''' <summary>
    ''' These BFPC members use short type names. The Imports of the business objects namespace
    ''' resolves them to the same types as the fully qualified names elsewhere, so the contract
    ''' signatures are identical.
    ''' </summary>
    Public Function SaveBFPCSetup(ByVal entity As BFPCSetupDatasetEntity) As BFPCSetupDatasetEntity Implements ISystemAdminClinicServicesService.SaveBFPCSetup
        Return MyBase.Channel.SaveBFPCSetup(entity)
    End Function

    Public Function SaveBFPCDocumentation(ByVal entity As BFPCDocumentationDatasetEntity) As BFPCDocumentationDatasetEntity Implements ISystemAdminClinicServicesService.SaveBFPCDocumentation
        ' This takes the dataset loaded by GetBFPCDocumentation.
        Return MyBase.Channel.SaveBFPCDocumentation(entity)
    End Function

    Public Function SaveInterviewStarters(ByVal entity As InterviewStartersDatasetEntity) As InterviewStartersDatasetEntity Implements ISystemAdminClinicServicesService.SaveInterviewStarters
        ' This takes the dataset loaded by GetInterviewStarters.
        Return MyBase.Channel.SaveInterviewStarters(entity)
    End Function
#End Region

    ''' <summary>
    ''' Both codes are passed to the service as given, with no checks made here.
    ''' </summary>
    Public Function GetSignaturePadTextByCode(ByVal sessionId As System.Guid, ByVal typeCode As String, ByVal languageCode As String) As TALMEBEX.Services.SystemAdministration.BusinessObjects.SignaturePadDatasetEntity Implements ISystemAdminClinicServicesService.GetSignaturePadTextByCode
        ' A Nothing code is forwarded as Nothing. The result is the editable
        ' SignaturePadDatasetEntity, the same type GetSignaturepad returns, so SaveSignaturepad
        ' accepts it.
        Return MyBase.Channel.GetSignaturePadTextByCode(sessionId, typeCode, languageCode)
    End Function

#Region " IncomeGuidelines ReadOnly"
    ''' <summary>
    ''' This is a read-only counterpart of GetIncomeGuidelines, returned as a separate dataset type.
    ''' </summary>
    Public Function GetIncomeGuidelinesReadOnly(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelinesReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetIncomeGuidelinesReadOnly
        ' No save method in this class accepts this read-only type.
        Return MyBase.Channel.GetIncomeGuidelinesReadOnly(sessionId)
    End Function
#End Region

#Region " Hotcard "

    Public Function GetHotCardReasons(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.HotCardReasonDatasetEntity Implements ISystemAdminClinicServicesService.GetHotCardReasons
        ' Hot card reasons are only loaded here. This class has no matching save.
        Return MyBase.Channel.GetHotCardReasons(sessionId)
    End Function

#End Region

#Region " FMGrowingSeason ReadOnly"
    Public Function GetFMGrowingSeasonReadonly(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeasonReadonlyDatasetEntity Implements ISystemAdminClinicServicesService.GetFMGrowingSeasonReadonly
        ' The read-only type differs from FMGrowingSeasonDatasetEntity, so it cannot be passed to
        ' SaveFMGrowingSeason. This load also takes no state abbreviation.
        Return MyBase.Channel.GetFMGrowingSeasonReadonly(sessionId)
    End Function
#End Region

#Region " FMGrowingSeason "
    ''' <summary>
    ''' Both the get and the save are scoped by a state abbreviation, which is passed unchanged.
    ''' </summary>
    Public Function GetFMGrowingSeason(ByVal sessionId As System.Guid, ByVal stateAbbreviation As String) As TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeasonDatasetEntity Implements ISystemAdminClinicServicesService.GetFMGrowingSeason
        Return MyBase.Channel.GetFMGrowingSeason(sessionId, stateAbbreviation)
    End Function

    ''' <summary>
    ''' The state abbreviation is sent alongside the entity, so it must match the one used when
    ''' loading.
    ''' </summary>
    Public Function SaveFMGrowingSeason(ByVal entity As FMGrowingSeasonDatasetEntity, ByVal stateAbbreviation As String) As FMGrowingSeasonDatasetEntity Implements ISystemAdminClinicServicesService.SaveFMGrowingSeason
        Return MyBase.Channel.SaveFMGrowingSeason(entity, stateAbbreviation)
    End Function

#End Region

    ''' <summary>
    ''' This method returns a plain Integer, not a dataset. All four arguments, including count, go
    ''' to the service unchanged.
    ''' </summary>
    Public Function GetClinicRosterIds(ByVal sessionId As System.Guid, ByVal idType As String, ByVal ClnID As System.Guid, ByVal count As Integer) As Integer Implements ISystemAdminClinicServicesService.GetClinicRosterIds
        ' Zero or negative counts, an empty idType and a Guid.Empty ClnID are all sent as they
        ' are, since nothing here checks them.
        Return MyBase.Channel.GetClinicRosterIds(sessionId, idType, ClnID, count)
    End Function

    Public Function SaveEmergencyPrep(ByVal entity As EmergencyPrepDataSetEntity) As EmergencyPrepDataSetEntity Implements ISystemAdminClinicServicesService.SaveEmergencyPrep
        ' No get for EmergencyPrepDataSetEntity exists in this class. The type name is spelled
        ' DataSetEntity, and it must match the business object exactly.
        Return MyBase.Channel.SaveEmergencyPrep(entity)
    End Function
    Public Function GetFarmersMarketCount(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.FarmerMarketCountDatasetEntity Implements ISystemAdminClinicServicesService.GetFarmersMarketCount
        ' Despite the name, the result is a FarmerMarketCountDatasetEntity dataset, not a number.
        Return MyBase.Channel.GetFarmersMarketCount(sessionId)
    End Function

    Public Function GetParticipantFarmerCount(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.ParticipantFarmerCountDataSetEntity Implements ISystemAdminClinicServicesService.GetParticipantFarmerCount
        ' Despite the name, the result is a ParticipantFarmerCountDataSetEntity dataset, not a
        ' number.
        Return MyBase.Channel.GetParticipantFarmerCount(sessionId)
    End Function

    Public Function GetUIOutputTemplates(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputTemplateDatasetEntity Implements ISystemAdminClinicServicesService.GetUIOutputTemplates
        ' Only a load exists in this class for these templates. No save accepts
        ' UIOutputTemplateDatasetEntity.
        Return MyBase.Channel.GetUIOutputTemplates(sessionId)
    End Function

    ''' <summary>
    ''' Looks up the peer group for a single vendor, given by vendorId.
    ''' </summary>
    Public Function GetVendorPeerGroup(ByVal sessionId As System.Guid, ByVal vendorId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.VendorPeerGroupDatasetEntity Implements ISystemAdminClinicServicesService.GetVendorPeerGroup
        ' Both ids are Guids, so swapping sessionId and vendorId still compiles but sends the
        ' wrong values.
        Return MyBase.Channel.GetVendorPeerGroup(sessionId, vendorId)
    End Function

    ''' <summary>
    ''' The name, with its extra b, matches the contract member it implements. Renaming either one
    ''' breaks the Implements clause. SystemAdminClinicService.MergeBenefitFamilyData wraps this
    ''' call.
    ''' </summary>
    Public Function MergebBenefitFamilyData(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.MergeUtilityEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.MergeUtilityEntity Implements ISystemAdminClinicServicesService.MergebBenefitFamilyData
        ' Like the saves, this takes one entity and hands back what the service returns, which
        ' callers must use instead of the argument.
        Return MyBase.Channel.MergebBenefitFamilyData(entity)
    End Function

    Public Function GetSignaturePadPrompts(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.SignaturePadPromptReadonlyDatasetEntity Implements ISystemAdminClinicServicesService.GetSignaturePadPrompts
        ' The prompts come back as a read-only type, and no save method in this class accepts it.
        Return MyBase.Channel.GetSignaturePadPrompts(sessionId)
    End Function
    Public Function GetCardReaderTexts(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.CardReaderTextDatasetEntity Implements ISystemAdminClinicServicesService.GetCardReaderTexts
        ' This returns the editable CardReaderTextDatasetEntity that SaveCardReaderTexts accepts.
        Return MyBase.Channel.GetCardReaderTexts(sessionId)
    End Function
    Public Function SaveCardReaderTexts(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.CardReaderTextDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.CardReaderTextDatasetEntity Implements ISystemAdminClinicServicesService.SaveCardReaderTexts
        ' This takes the dataset loaded by GetCardReaderTexts. The read-only type from
        ' GetCardReaderTextsReadOnly does not fit here.
        Return MyBase.Channel.SaveCardReaderTexts(entity)
    End Function
    ''' <summary>
    ''' This is a read-only counterpart of GetCardReaderTexts, returned as a separate dataset type.
    ''' </summary>
    Public Function GetCardReaderTextsReadOnly(ByVal sessionId As System.Guid) As TALMEBEX.Services.SystemAdministration.BusinessObjects.CardReaderTextReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetCardReaderTextsReadOnly
        ' No method here accepts this read-only type, so edits must start from GetCardReaderTexts.
        Return MyBase.Channel.GetCardReaderTextsReadOnly(sessionId)
    End Function

End Class
