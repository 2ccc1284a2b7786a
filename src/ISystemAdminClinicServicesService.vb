' Declares the WCF service contract that callers use to read and write clinic administration data
' through a client proxy or channel. The data covers surveys, wait lists, signature pad text, risk
' and program participation, organizations, nutrition education topics and pamphlets, income
' guidelines, staffing, BFPC records, growing seasons and card reader texts. Every Get operation
' takes the caller's session Guid as its first argument and returns a whole entity. Every Save
' operation takes an entity without a separate session argument and returns an entity of the same
' type, so the pattern is load, edit, save and keep the returned copy. Several areas also have a
' read-only Get whose return type no operation accepts back. All operations are request-reply and
' share one fault contract.
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports System.ServiceModel
Imports TALMEBEX.Services.Base.BusinessObjects


''' <summary>
''' ConfigurationName is the contract name that client endpoint configuration is matched against. A
''' proxy built from configuration alone finds no endpoint if the endpoint's contract attribute
''' differs from this string. The GeneratedCode marker flags the interface as tool-generated, so
''' regenerating the service reference replaces this file along with any hand edits. Every operation
''' name here is distinct, and WCF needs that: an overload added with the same method name would
''' need its own Name to load.
''' </summary>
<System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0"), ServiceContract(ConfigurationName:="ISystemAdminClinicServicesService")>
Public Interface ISystemAdminClinicServicesService

    ''' <summary>
    ''' Each Action is the contract namespace, then the contract name, then the operation name.
    ''' ReplyAction adds Response to that, and the fault action adds the fault type name and Fault.
    ''' The service dispatches on the Action header, so if one side's strings change without the
    ''' other's, the message matches no operation and the call faults. The fault surfaces as
    ''' FaultException(Of TALMEBEXServiceException) only while Name and Namespace match the
    ''' service's data contract; if they drift it arrives as a plain FaultException. Timeouts and
    ''' transport failures arrive as TimeoutException or CommunicationException, never as this
    ''' fault.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetBloodWorkRiskValues", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetBloodWorkRiskValuesResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetBloodWorkRiskValuesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetBloodWorkRiskValues(ByVal sessionId As System.Guid) As BloodWorkRiskValueDataSetEntity
    ''' <summary>
    ''' Returns the same entity type that SaveNETopicPamphlets accepts, so the result can be edited
    ''' and sent straight back without conversion. Each operation here is synchronous request-reply,
    ''' so the calling thread blocks until the reply, a fault or the binding's send timeout arrives.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNETopicPamphlets", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetNETopicPamphletsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNETopicPamphletsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNETopicPamphlets(ByVal sessionId As System.Guid) As NETopicPamphletsDatasetEntity
    ''' <summary>
    ''' The argument is serialized into the request message, so the caller's object is not updated
    ''' in place. Only the returned instance reflects what the service sent back, and a caller that
    ''' keeps editing the old instance loses those changes on the next save.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNETopicPamphlets", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNETopicPamphletsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNETopicPamphletsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveNETopicPamphlets(ByVal entity As NETopicPamphletsDatasetEntity) As NETopicPamphletsDatasetEntity

    ''' <summary>
    ''' Returns NutritionEducationTopicsDatasetEntity, which is not the
    ''' NutritionEdTopicsDatasetEntity that GetNutritionEducationTopics returns and
    ''' SaveNutritionEducationTopics accepts. No operation in this contract takes this type, so its
    ''' result cannot be saved back as is.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetReadonlyNutritionEducationTopics", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetReadonlyNutritionEducationTopicsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetReadonlyNutritionEducationTopicsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetReadonlyNutritionEducationTopics(ByVal sessionId As Guid) As NutritionEducationTopicsDatasetEntity
    ''' <summary>
    ''' Returns the same type as GetReadonlyNutritionEducationTopics and adds a category string.
    ''' Parameter names become element names in the request body. Renaming sessionId or category on
    ''' one side only means the service no longer sees the value the caller passed.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationTopicsWithPamphlets", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationTopicsWithPamphletsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationTopicsWithPamphletsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNutritionEducationTopicsWithPamphlets(ByVal sessionId As Guid, ByVal category As String) As NutritionEducationTopicsDatasetEntity

    ''' <summary>
    ''' Returns the type that SaveNutritionEducationSubTopics accepts, giving the sub-topics their
    ''' own load and save pair separate from the topics.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationSubTopics", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationSubTopicsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationSubTopicsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNutritionEducationSubTopics(ByVal sessionId As System.Guid) As NutritionEducationSubTopicDatasetEntity
    ''' <summary>
    ''' Takes and returns NutritionEducationSubTopicDatasetEntity. As with every Save here, the
    ''' result must replace the caller's copy, because the request carries a serialized copy and not
    ''' a reference.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNutritionEducationSubTopics", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNutritionEducationSubTopicsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNutritionEducationSubTopicsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveNutritionEducationSubTopics(ByVal entity As NutritionEducationSubTopicDatasetEntity) As NutritionEducationSubTopicDatasetEntity

    ''' <summary>
    ''' Takes only the session and returns SurveyDatasetEntity, the same type GetSurvey returns and
    ''' SaveSurvey accepts. A survey started this way goes through the same save call as one loaded
    ''' by its Guid.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNewSurvey", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetNewSurveyResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNewSurveyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNewSurvey(ByVal sessionId As System.Guid) As SurveyDatasetEntity
    ''' <summary>
    ''' Four filters are Nullable, so passing Nothing sends a nil element for that parameter instead
    ''' of a value, and the service decides how a nil filter narrows the search. LocalAgencyID is a
    ''' Short, so agency values outside -32768 to 32767 cannot be passed at all. The parameter
    ''' names, including endTime next to startDate, are the wire element names and must stay as they
    ''' are. The result type is not SurveyDatasetEntity, so editing a found survey means loading it
    ''' again with GetSurvey.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSurveySearch", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetSurveySearchResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSurveySearchTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSurveySearch(ByVal sessionId As System.Guid, ByVal surveyName As String, ByVal clinicID As Nullable(Of Integer), ByVal LocalAgencyID As Nullable(Of Short), ByVal startDate As Nullable(Of Date), ByVal endTime As Nullable(Of Date)) As SurveySearchResultsDatasetEntity

    ''' <summary>
    ''' Returns the type that SaveWaitList accepts. Large entities like this one are limited by the
    ''' binding's maxReceivedMessageSize quota, and a reply over that limit surfaces as a
    ''' CommunicationException on the client, not as the declared fault.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetWaitList", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetWaitListResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetWaitListTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetWaitList(ByVal sessionId As System.Guid) As WaitlistDatasetEntity

    ''' <summary>
    ''' Both parameters are Guids, so swapping the session and the survey Id compiles without
    ''' complaint. In that case the call goes out with the wrong values in each element, so the
    ''' order must be session first, then survey.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSurvey", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetSurveyResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSurveyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSurvey(ByVal sessionId As System.Guid, ByVal Id As System.Guid) As SurveyDatasetEntity
    ''' <summary>
    ''' Returns SurveyReadonlyDatasetEntity, which no operation accepts, so this list is for display
    ''' or lookup and editing goes through GetSurvey and SaveSurvey.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSurveys", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetSurveysResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSurveysTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSurveys(ByVal sessionId As System.Guid) As SurveyReadonlyDatasetEntity

    ''' <summary>
    ''' The lowercase p in Signaturepad is part of the Action and ReplyAction strings. Action
    ''' matching is an exact string comparison, so changing the case on one side leaves the message
    ''' matching no operation. GetSignaturePadTextByCode returns the same entity type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSignaturepad", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetSignaturepadResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSignaturepadTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSignaturepad(ByVal sessionId As System.Guid) As SignaturePadDatasetEntity
    ''' <summary>
    ''' Returns the type that SaveRisk accepts. GetBloodWorkRiskValues returns a different type that
    ''' no operation here accepts back.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetRisk", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetRiskResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetRiskTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetRisk(ByVal sessionId As System.Guid) As RiskDatasetEntity
    ''' <summary>
    ''' Returns the type that SaveProgramParticipation accepts, forming a load and save pair.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetProgramParticipation", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetProgramParticipationResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetProgramParticipationTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetProgramParticipation(ByVal sessionId As System.Guid) As ProgramParticipationDatasetEntity
    ''' <summary>
    ''' Returns OrganizationDatasetEntity, the editable type that SaveOrganization takes, whereas
    ''' GetOrganizations returns a read-only type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetOrganization", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetOrganizationResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetOrganizationTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetOrganization(ByVal sessionId As System.Guid) As OrganizationDatasetEntity
    ''' <summary>
    ''' Returns OrganizationReadOnlyDatasetEntity, which no operation accepts, so changes must be
    ''' made on the entity from GetOrganization.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetOrganizations", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetOrganizationsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetOrganizationsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetOrganizations(ByVal sessionId As System.Guid) As OrganizationReadOnlyDatasetEntity
    ''' <summary>
    ''' No operation in this contract accepts GrowthDataDatasetEntity, so this data can only be read
    ''' through this interface.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetGrowthData", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetGrowthDataResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetGrowthDataTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetGrowthData(ByVal sessionId As System.Guid) As GrowthDataDatasetEntity
    ''' <summary>
    ''' Returns NutritionEdTopicsDatasetEntity, the only topics type SaveNutritionEducationTopics
    ''' accepts. Results from GetReadonlyNutritionEducationTopics or
    ''' GetNutritionEducationTopicsWithPamphlets cannot be passed to that save.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationTopics", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationTopicsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationTopicsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNutritionEducationTopics(ByVal sessionId As System.Guid) As NutritionEdTopicsDatasetEntity
    ''' <summary>
    ''' Returns the type that SaveNutritionEducationTitles accepts, forming a load and save pair.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationTitles", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationTitlesResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetNutritionEducationTitlesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetNutritionEducationTitles(ByVal sessionId As System.Guid) As NutritionEducationTitlesDatasetEntity
    ''' <summary>
    ''' Returns the editable IncomeGuidelinesDatasetEntity accepted by SaveIncomeGuidelines.
    ''' GetIncomeGuidelinesReadOnly returns a separate type for read-only use.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetIncomeGuidelines", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetIncomeGuidelinesResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetIncomeGuidelinesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetIncomeGuidelines(ByVal sessionId As System.Guid) As IncomeGuidelinesDatasetEntity
    ''' <summary>
    ''' Returns the type that SaveClinicStaffingProfiles accepts, forming a load and save pair.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicStaffingProfiles", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicStaffingProfilesResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicStaffingProfilesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetClinicStaffingProfiles(ByVal sessionId As System.Guid) As ClinicStaffingProfileDatasetEntity
    ''' <summary>
    ''' Returns the editable ClinicEducatorDatasetEntity that SaveClinicEducator accepts.
    ''' GetClinicEducators returns a read-only list type instead.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicEducator", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicEducatorResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicEducatorTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetClinicEducator(ByVal sessionId As System.Guid) As ClinicEducatorDatasetEntity
    ''' <summary>
    ''' The return type name ClinicEdudatorReadOnlyDatasetEntity is used exactly as declared in the
    ''' business objects namespace. No operation accepts it back, so editing goes through
    ''' GetClinicEducator.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicEducators", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicEducatorsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicEducatorsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetClinicEducators(ByVal sessionId As System.Guid) As ClinicEdudatorReadOnlyDatasetEntity
    ''' <summary>
    ''' Returns the editable type that SaveBFPCSetup accepts. GetBFPCs returns a read-only type that
    ''' cannot be saved.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetBFPCSetup", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetBFPCSetupResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetBFPCSetupTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetBFPCSetup(ByVal sessionId As System.Guid) As BFPCSetupDatasetEntity
    ''' <summary>
    ''' Returns BFPCReadOnlyDatasetEntity, which no operation accepts, so this result serves lookup
    ''' and display only.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetBFPCs", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetBFPCsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetBFPCsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetBFPCs(ByVal sessionId As System.Guid) As BFPCReadOnlyDatasetEntity
    ''' <summary>
    ''' Returns the type that SaveBFPCDocumentation accepts, forming a load and save pair.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetBFPCDocumentation", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetBFPCDocumentationResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetBFPCDocumentationTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetBFPCDocumentation(ByVal sessionId As System.Guid) As BFPCDocumentationDatasetEntity
    ''' <summary>
    ''' Returns the type that SaveInterviewStarters accepts, forming a load and save pair.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetInterviewStarters", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetInterviewStartersResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetInterviewStartersTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetInterviewStarters(ByVal sessionId As System.Guid) As InterviewStartersDatasetEntity

    ''' <summary>
    ''' Takes the entity from GetWaitList and returns the same type. Because no session Guid is
    ''' passed separately, the call carries only what is inside the entity and the message headers.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveWaitList", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveWaitListResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveWaitListTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveWaitList(ByVal entity As WaitlistDatasetEntity) As WaitlistDatasetEntity
    ''' <summary>
    ''' This is the only Save here that takes a Guid beside the entity. This id is a separate
    ''' argument from the entity, not a session id, and it comes first, so the argument order must
    ''' not be swapped when the contract is edited.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveSurvey", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveSurveyResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveSurveyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveSurvey(ByVal id As System.Guid, ByVal entity As SurveyDatasetEntity) As SurveyDatasetEntity
    ''' <summary>
    ''' Accepts the entity returned by either GetSignaturepad or GetSignaturePadTextByCode, since
    ''' both return SignaturePadDatasetEntity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveSignaturepad", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveSignaturepadResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveSignaturepadTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveSignaturepad(ByVal entity As SignaturePadDatasetEntity) As SignaturePadDatasetEntity
    ''' <summary>
    ''' Takes the entity from GetRisk and returns the same type, and the caller continues with the
    ''' returned instance.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveRisk", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveRiskResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveRiskTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveRisk(ByVal entity As RiskDatasetEntity) As RiskDatasetEntity
    ''' <summary>
    ''' Takes the entity from GetProgramParticipation and returns the same type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveProgramParticipation", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveProgramParticipationResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveProgramParticipationTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveProgramParticipation(ByVal entity As ProgramParticipationDatasetEntity) As ProgramParticipationDatasetEntity
    ''' <summary>
    ''' Accepts only the editable OrganizationDatasetEntity from GetOrganization, not the read-only
    ''' list from GetOrganizations.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveOrganization", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveOrganizationResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveOrganizationTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveOrganization(ByVal entity As OrganizationDatasetEntity) As OrganizationDatasetEntity
    ''' <summary>
    ''' Accepts NutritionEdTopicsDatasetEntity only. The other topic type, returned by the read-only
    ''' and with-pamphlets operations, does not fit this parameter.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNutritionEducationTopics", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNutritionEducationTopicsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNutritionEducationTopicsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveNutritionEducationTopics(ByVal entity As NutritionEdTopicsDatasetEntity) As NutritionEdTopicsDatasetEntity
    ''' <summary>
    ''' Takes the entity from GetNutritionEducationTitles and returns the same type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNutritionEducationTitles", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNutritionEducationTitlesResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveNutritionEducationTitlesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveNutritionEducationTitles(ByVal entity As NutritionEducationTitlesDatasetEntity) As NutritionEducationTitlesDatasetEntity
    ''' <summary>
    ''' Accepts the editable IncomeGuidelinesDatasetEntity, not the type that
    ''' GetIncomeGuidelinesReadOnly returns.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveIncomeGuidelines", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveIncomeGuidelinesResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveIncomeGuidelinesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveIncomeGuidelines(ByVal entity As IncomeGuidelinesDatasetEntity) As IncomeGuidelinesDatasetEntity
    ''' <summary>
    ''' Takes the entity from GetClinicStaffingProfiles and returns the same type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveClinicStaffingProfiles", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveClinicStaffingProfilesResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveClinicStaffingProfilesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveClinicStaffingProfiles(ByVal entity As ClinicStaffingProfileDatasetEntity) As ClinicStaffingProfileDatasetEntity
    ''' <summary>
    ''' Accepts the single editable educator entity from GetClinicEducator, not the read-only list.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveClinicEducator", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveClinicEducatorResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveClinicEducatorTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveClinicEducator(ByVal entity As ClinicEducatorDatasetEntity) As ClinicEducatorDatasetEntity
    ''' <summary>
    ''' Accepts the editable BFPCSetupDatasetEntity from GetBFPCSetup. The read-only result of
    ''' GetBFPCs does not fit this parameter.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveBFPCSetup", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveBFPCSetupResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveBFPCSetupTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveBFPCSetup(ByVal entity As BFPCSetupDatasetEntity) As BFPCSetupDatasetEntity
    ''' <summary>
    ''' Takes the entity from GetBFPCDocumentation and returns the same type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveBFPCDocumentation", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveBFPCDocumentationResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveBFPCDocumentationTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveBFPCDocumentation(ByVal entity As BFPCDocumentationDatasetEntity) As BFPCDocumentationDatasetEntity
    ''' <summary>
    ''' Takes the entity from GetInterviewStarters and returns the same type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveInterviewStarters", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveInterviewStartersResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveInterviewStartersTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveInterviewStarters(ByVal entity As InterviewStartersDatasetEntity) As InterviewStartersDatasetEntity

    ''' <summary>
    ''' Both codes are Strings, so passing the language code as the type code compiles but sends
    ''' each value in the other's element. The result is the full SignaturePadDatasetEntity, the
    ''' same type SaveSignaturepad accepts.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSignaturePadTextByCode", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetSignaturePadTextByCodeResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSignaturePadTextByCodeTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSignaturePadTextByCode(ByVal sessionId As System.Guid, ByVal typeCode As String, ByVal languageCode As String) As SignaturePadDatasetEntity


    ''' <summary>
    ''' Returns IncomeGuidelinesReadOnlyDatasetEntity, which no operation accepts, unlike the
    ''' editable result of GetIncomeGuidelines.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetIncomeGuidelinesReadOnly", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetIncomeGuidelinesReadOnlyResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetIncomeGuidelinesReadOnlyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetIncomeGuidelinesReadOnly(ByVal sessionId As System.Guid) As IncomeGuidelinesReadOnlyDatasetEntity
    ''' <summary>
    ''' No operation in this contract accepts HotCardReasonDatasetEntity, so these reasons can only
    ''' be read through this interface.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetHotCardReasons", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetHotCardReasonsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetHotCardReasonsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetHotCardReasons(ByVal sessionId As System.Guid) As HotCardReasonDatasetEntity

    ''' <summary>
    ''' Returns a read-only type and takes no state argument, unlike GetFMGrowingSeason, which needs
    ''' a state abbreviation and returns the editable type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetFMGrowingSeasonReadonly", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetFMGrowingSeasonReadonlyResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetFMGrowingSeasonReadonlyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetFMGrowingSeasonReadonly(ByVal sessionId As System.Guid) As FMGrowingSeasonReadonlyDatasetEntity
    ''' <summary>
    ''' Returns the editable type that SaveFMGrowingSeason accepts. The state abbreviation goes as a
    ''' separate string, not inside a filter object.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetFMGrowingSeason", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetFMGrowingSeasonResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetFMGrowingSeasonTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetFMGrowingSeason(ByVal sessionId As System.Guid, ByVal stateAbbreviation As String) As FMGrowingSeasonDatasetEntity

    ''' <summary>
    ''' Takes the state abbreviation again beside the entity. The caller supplies it on save as well
    ''' as on load, since the contract carries it in no other place.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveFMGrowingSeason", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveFMGrowingSeasonResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveFMGrowingSeasonTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveFMGrowingSeason(ByVal entity As FMGrowingSeasonDatasetEntity, ByVal stateAbbreviation As String) As FMGrowingSeasonDatasetEntity

    ''' <summary>
    ''' This is the only operation that returns a bare Integer, not an entity. An Integer cannot be
    ''' Nothing, so every successful reply carries a number, and failures arrive only as faults or
    ''' exceptions. ClnID and count are wire element names like any other parameter.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicRosterIds", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicRosterIdsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetClinicRosterIdsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetClinicRosterIds(ByVal sessionId As System.Guid, ByVal idType As String, ByVal ClnID As Guid, ByVal count As Integer) As Integer

    ''' <summary>
    ''' No Get operation in this contract returns EmergencyPrepDataSetEntity, so the entity passed
    ''' here must be built or obtained elsewhere.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveEmergencyPrep", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveEmergencyPrepResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveEmergencyPrepTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveEmergencyPrep(ByVal entity As EmergencyPrepDataSetEntity) As EmergencyPrepDataSetEntity


    ''' <summary>
    ''' Returns a count entity that no operation accepts, so it can only be read through this
    ''' interface.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetFarmersMarketCount", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetFarmersMarketCountResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetFarmersMarketCountTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetFarmersMarketCount(ByVal sessionId As System.Guid) As FarmerMarketCountDatasetEntity
    ''' <summary>
    ''' Returns ParticipantFarmerCountDataSetEntity, which no operation accepts, so it can only be
    ''' read.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetParticipantFarmerCount", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetParticipantFarmerCountResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetParticipantFarmerCountTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetParticipantFarmerCount(ByVal sessionId As System.Guid) As ParticipantFarmerCountDataSetEntity
    ''' <summary>
    ''' Returns UIOutputTemplateDatasetEntity. No Save here takes that type, so the templates can
    ''' only be read through this contract.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetUIOutputTemplates", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetUIOutputTemplatesResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetUIOutputTemplatesTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetUIOutputTemplates(ByVal sessionId As System.Guid) As UIOutputTemplateDatasetEntity
    ''' <summary>
    ''' Both arguments are Guids, so swapping the session and the vendor Id compiles. Only the
    ''' parameter order keeps each value in its matching request element.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetVendorPeerGroup", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetVendorPeerGroupResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetVendorPeerGroupTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetVendorPeerGroup(ByVal sessionId As System.Guid, ByVal vendorId As System.Guid) As VendorPeerGroupDatasetEntity
    ''' <summary>
    ''' This is neither a Get nor a Save: it takes and returns MergeUtilityEntity. The method name,
    ''' Action and ReplyAction all carry the spelling MergebBenefitFamilyData, and all three must
    ''' keep matching the service's strings for the call to dispatch.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/MergebBenefitFamilyData", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/MergebBenefitFamilyDataResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/MergebBenefitFamilyDataTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function MergebBenefitFamilyData(ByVal entity As MergeUtilityEntity) As MergeUtilityEntity

    ''' <summary>
    ''' Returns SignaturePadPromptReadonlyDatasetEntity, which no operation accepts, separate from
    ''' the editable signature pad entity.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSignaturePadPrompts", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetSignaturePadPromptsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetSignaturePadPromptsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetSignaturePadPrompts(ByVal sessionId As System.Guid) As SignaturePadPromptReadonlyDatasetEntity
    ''' <summary>
    ''' Returns the editable CardReaderTextDatasetEntity that SaveCardReaderTexts accepts.
    ''' GetCardReaderTextsReadOnly returns a separate type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetCardReaderTexts", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetCardReaderTextsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetCardReaderTextsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetCardReaderTexts(ByVal sessionId As System.Guid) As CardReaderTextDatasetEntity
    ''' <summary>
    ''' Takes the entity from GetCardReaderTexts and returns the same type, and the returned
    ''' instance replaces the caller's copy.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveCardReaderTexts", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/SaveCardReaderTextsResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/SaveCardReaderTextsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function SaveCardReaderTexts(ByVal entity As CardReaderTextDatasetEntity) As CardReaderTextDatasetEntity
    ''' <summary>
    ''' Returns CardReaderTextReadOnlyDatasetEntity, which SaveCardReaderTexts does not accept, so
    ''' edits must start from GetCardReaderTexts.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetCardReaderTextsReadOnly", ReplyAction:="http://tempuri.org/ISystemAdminClinicServicesService/GetCardReaderTextsReadOnlyResponse"), FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/ISystemAdminClinicServicesService/GetCardReaderTextsReadOnlyTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetCardReaderTextsReadOnly(ByVal sessionId As System.Guid) As CardReaderTextReadOnlyDatasetEntity

End Interface
