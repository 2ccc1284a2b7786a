' Stand-in for the system-administration server: hosts the contract ISystemAdminClinicServicesService
' over BasicHttpBinding at the address of a client endpoint in the running program's config, and keeps
' its data in memory. The merge of benefit family data runs on the server's database, which is not
' rebuilt here.
Imports System.Collections.Generic
Imports System.Configuration
Imports System.Linq
Imports System.ServiceModel
Imports System.ServiceModel.Configuration
Imports TALMEBEX
Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

Namespace Stubs

    ''' <summary>
    ''' One server address with its own data. Sessions are shared by all addresses: the sign-in
    ''' opens them, and a call with any other session gets the fault "Session does not exist".
    ''' </summary>
    <ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
    Public Class SystemAdminServer
        Implements ISystemAdminClinicServicesService

        Private Shared ReadOnly OpenSessions As New HashSet(Of Guid)()

        Private ReadOnly _address As Uri
        Private ReadOnly _data As New Dictionary(Of String, Object)()
        Private ReadOnly _rosterIds As New Dictionary(Of String, Integer)()
        Private _host As ServiceHost
        Private _nextFault As FaultException

        ''' <summary>
        ''' Takes its address from the client endpoint of this name in the program's config.
        ''' </summary>
        Public Sub New(ByVal endpointName As String)
            Dim clients As ClientSection = DirectCast(ConfigurationManager.GetSection("system.serviceModel/client"), ClientSection)
            For Each endpoint As ChannelEndpointElement In clients.Endpoints
                If endpoint.Name = endpointName Then
                    _address = endpoint.Address
                End If
            Next
            If _address Is Nothing Then
                Throw New ConfigurationErrorsException("No client endpoint named " & endpointName & " in the config.")
            End If
        End Sub

        Public Sub Start()
            _host = New ServiceHost(Me, _address)
            _host.AddServiceEndpoint(GetType(ISystemAdminClinicServicesService), New BasicHttpBinding(), "")
            _host.Open()
        End Sub

        Public Sub [Stop]()
            _host.Close()
        End Sub

        Public Shared Function OpenSession() As Guid
            Dim sessionId As Guid = Guid.NewGuid()
            SyncLock OpenSessions
                OpenSessions.Add(sessionId)
            End SyncLock
            Return sessionId
        End Function

        Public Shared Sub EndSession(ByVal sessionId As Guid)
            SyncLock OpenSessions
                OpenSessions.Remove(sessionId)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Puts data of type T under a key (a state, a category, a vendor, a survey Id) for the
        ''' calls that read it.
        ''' </summary>
        Public Sub Put(Of T)(ByVal entity As T, Optional ByVal key As String = "")
            SyncLock _data
                _data(GetType(T).Name & "|" & key) = entity
            End SyncLock
        End Sub

        ''' <summary>
        ''' The next call, whatever it is, answers with this fault.
        ''' </summary>
        Public Sub FailNextCall(ByVal fault As FaultException)
            _nextFault = fault
        End Sub

        Private Sub CheckSession(ByVal sessionId As Guid)
            Dim fault As FaultException = _nextFault
            If fault IsNot Nothing Then
                _nextFault = Nothing
                Throw fault
            End If
            SyncLock OpenSessions
                If OpenSessions.Contains(sessionId) Then Return
            End SyncLock
            Dim detail As New TALMEBEXServiceException With {.Message = "Session does not exist", .Exceptions = New String() {}}
            Throw New FaultException(Of TALMEBEXServiceException)(detail, "Session does not exist")
        End Sub

        ''' <summary>
        ''' What is stored for T under the key, or a new empty T.
        ''' </summary>
        Private Function Lookup(Of T As New)(ByVal sessionId As Guid, Optional ByVal key As String = "") As T
            CheckSession(sessionId)
            Dim entity As Object = Nothing
            SyncLock _data
                If Not _data.TryGetValue(GetType(T).Name & "|" & key, entity) Then
                    Return New T()
                End If
            End SyncLock
            Return DirectCast(entity, T)
        End Function

        ''' <summary>
        ''' Stores a saved entity under its type and the key, and returns it.
        ''' </summary>
        Private Function Store(Of T)(ByVal entity As T, ByVal sessionId As Guid, Optional ByVal key As String = "") As T
            CheckSession(sessionId)
            Put(entity, key)
            Return entity
        End Function

        Public Function GetBloodWorkRiskValues(ByVal sessionId As Guid) As BloodWorkRiskValueDataSetEntity Implements ISystemAdminClinicServicesService.GetBloodWorkRiskValues
            Return Lookup(Of BloodWorkRiskValueDataSetEntity)(sessionId)
        End Function

        Public Function GetNETopicPamphlets(ByVal sessionId As Guid) As NETopicPamphletsDatasetEntity Implements ISystemAdminClinicServicesService.GetNETopicPamphlets
            Return Lookup(Of NETopicPamphletsDatasetEntity)(sessionId)
        End Function

        Public Function GetReadonlyNutritionEducationTopics(ByVal sessionId As Guid) As NutritionEducationTopicsDatasetEntity Implements ISystemAdminClinicServicesService.GetReadonlyNutritionEducationTopics
            Return Lookup(Of NutritionEducationTopicsDatasetEntity)(sessionId)
        End Function

        Public Function GetNutritionEducationSubTopics(ByVal sessionId As Guid) As NutritionEducationSubTopicDatasetEntity Implements ISystemAdminClinicServicesService.GetNutritionEducationSubTopics
            Return Lookup(Of NutritionEducationSubTopicDatasetEntity)(sessionId)
        End Function

        Public Function GetWaitList(ByVal sessionId As Guid) As WaitlistDatasetEntity Implements ISystemAdminClinicServicesService.GetWaitList
            Return Lookup(Of WaitlistDatasetEntity)(sessionId)
        End Function

        Public Function GetSurveys(ByVal sessionId As Guid) As SurveyReadonlyDatasetEntity Implements ISystemAdminClinicServicesService.GetSurveys
            Return Lookup(Of SurveyReadonlyDatasetEntity)(sessionId)
        End Function

        Public Function GetSignaturepad(ByVal sessionId As Guid) As SignaturePadDatasetEntity Implements ISystemAdminClinicServicesService.GetSignaturepad
            Return Lookup(Of SignaturePadDatasetEntity)(sessionId)
        End Function

        Public Function GetRisk(ByVal sessionId As Guid) As RiskDatasetEntity Implements ISystemAdminClinicServicesService.GetRisk
            Return Lookup(Of RiskDatasetEntity)(sessionId)
        End Function

        Public Function GetProgramParticipation(ByVal sessionId As Guid) As ProgramParticipationDatasetEntity Implements ISystemAdminClinicServicesService.GetProgramParticipation
            Return Lookup(Of ProgramParticipationDatasetEntity)(sessionId)
        End Function

        Public Function GetOrganization(ByVal sessionId As Guid) As OrganizationDatasetEntity Implements ISystemAdminClinicServicesService.GetOrganization
            Return Lookup(Of OrganizationDatasetEntity)(sessionId)
        End Function

        Public Function GetOrganizations(ByVal sessionId As Guid) As OrganizationReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetOrganizations
            Return Lookup(Of OrganizationReadOnlyDatasetEntity)(sessionId)
        End Function

        Public Function GetGrowthData(ByVal sessionId As Guid) As GrowthDataDatasetEntity Implements ISystemAdminClinicServicesService.GetGrowthData
            Return Lookup(Of GrowthDataDatasetEntity)(sessionId)
        End Function

        Public Function GetNutritionEducationTopics(ByVal sessionId As Guid) As NutritionEdTopicsDatasetEntity Implements ISystemAdminClinicServicesService.GetNutritionEducationTopics
            Return Lookup(Of NutritionEdTopicsDatasetEntity)(sessionId)
        End Function

        Public Function GetNutritionEducationTitles(ByVal sessionId As Guid) As NutritionEducationTitlesDatasetEntity Implements ISystemAdminClinicServicesService.GetNutritionEducationTitles
            Return Lookup(Of NutritionEducationTitlesDatasetEntity)(sessionId)
        End Function

        Public Function GetIncomeGuidelines(ByVal sessionId As Guid) As IncomeGuidelinesDatasetEntity Implements ISystemAdminClinicServicesService.GetIncomeGuidelines
            Return Lookup(Of IncomeGuidelinesDatasetEntity)(sessionId)
        End Function

        Public Function GetClinicStaffingProfiles(ByVal sessionId As Guid) As ClinicStaffingProfileDatasetEntity Implements ISystemAdminClinicServicesService.GetClinicStaffingProfiles
            Return Lookup(Of ClinicStaffingProfileDatasetEntity)(sessionId)
        End Function

        Public Function GetClinicEducator(ByVal sessionId As Guid) As ClinicEducatorDatasetEntity Implements ISystemAdminClinicServicesService.GetClinicEducator
            Return Lookup(Of ClinicEducatorDatasetEntity)(sessionId)
        End Function

        Public Function GetClinicEducators(ByVal sessionId As Guid) As ClinicEdudatorReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetClinicEducators
            Return Lookup(Of ClinicEdudatorReadOnlyDatasetEntity)(sessionId)
        End Function

        Public Function GetBFPCSetup(ByVal sessionId As Guid) As BFPCSetupDatasetEntity Implements ISystemAdminClinicServicesService.GetBFPCSetup
            Return Lookup(Of BFPCSetupDatasetEntity)(sessionId)
        End Function

        Public Function GetBFPCs(ByVal sessionId As Guid) As BFPCReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetBFPCs
            Return Lookup(Of BFPCReadOnlyDatasetEntity)(sessionId)
        End Function

        Public Function GetBFPCDocumentation(ByVal sessionId As Guid) As BFPCDocumentationDatasetEntity Implements ISystemAdminClinicServicesService.GetBFPCDocumentation
            Return Lookup(Of BFPCDocumentationDatasetEntity)(sessionId)
        End Function

        Public Function GetInterviewStarters(ByVal sessionId As Guid) As InterviewStartersDatasetEntity Implements ISystemAdminClinicServicesService.GetInterviewStarters
            Return Lookup(Of InterviewStartersDatasetEntity)(sessionId)
        End Function

        Public Function GetIncomeGuidelinesReadOnly(ByVal sessionId As Guid) As IncomeGuidelinesReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetIncomeGuidelinesReadOnly
            Return Lookup(Of IncomeGuidelinesReadOnlyDatasetEntity)(sessionId)
        End Function

        Public Function GetHotCardReasons(ByVal sessionId As Guid) As HotCardReasonDatasetEntity Implements ISystemAdminClinicServicesService.GetHotCardReasons
            Return Lookup(Of HotCardReasonDatasetEntity)(sessionId)
        End Function

        Public Function GetFMGrowingSeasonReadonly(ByVal sessionId As Guid) As FMGrowingSeasonReadonlyDatasetEntity Implements ISystemAdminClinicServicesService.GetFMGrowingSeasonReadonly
            Return Lookup(Of FMGrowingSeasonReadonlyDatasetEntity)(sessionId)
        End Function

        Public Function GetFarmersMarketCount(ByVal sessionId As Guid) As FarmerMarketCountDatasetEntity Implements ISystemAdminClinicServicesService.GetFarmersMarketCount
            Return Lookup(Of FarmerMarketCountDatasetEntity)(sessionId)
        End Function

        Public Function GetParticipantFarmerCount(ByVal sessionId As Guid) As ParticipantFarmerCountDataSetEntity Implements ISystemAdminClinicServicesService.GetParticipantFarmerCount
            Return Lookup(Of ParticipantFarmerCountDataSetEntity)(sessionId)
        End Function

        Public Function GetUIOutputTemplates(ByVal sessionId As Guid) As UIOutputTemplateDatasetEntity Implements ISystemAdminClinicServicesService.GetUIOutputTemplates
            Return Lookup(Of UIOutputTemplateDatasetEntity)(sessionId)
        End Function

        Public Function GetSignaturePadPrompts(ByVal sessionId As Guid) As SignaturePadPromptReadonlyDatasetEntity Implements ISystemAdminClinicServicesService.GetSignaturePadPrompts
            Return Lookup(Of SignaturePadPromptReadonlyDatasetEntity)(sessionId)
        End Function

        Public Function GetCardReaderTexts(ByVal sessionId As Guid) As CardReaderTextDatasetEntity Implements ISystemAdminClinicServicesService.GetCardReaderTexts
            Return Lookup(Of CardReaderTextDatasetEntity)(sessionId)
        End Function

        Public Function GetCardReaderTextsReadOnly(ByVal sessionId As Guid) As CardReaderTextReadOnlyDatasetEntity Implements ISystemAdminClinicServicesService.GetCardReaderTextsReadOnly
            Return Lookup(Of CardReaderTextReadOnlyDatasetEntity)(sessionId)
        End Function

        Public Function SaveNETopicPamphlets(ByVal entity As NETopicPamphletsDatasetEntity) As NETopicPamphletsDatasetEntity Implements ISystemAdminClinicServicesService.SaveNETopicPamphlets
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveNutritionEducationSubTopics(ByVal entity As NutritionEducationSubTopicDatasetEntity) As NutritionEducationSubTopicDatasetEntity Implements ISystemAdminClinicServicesService.SaveNutritionEducationSubTopics
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveWaitList(ByVal entity As WaitlistDatasetEntity) As WaitlistDatasetEntity Implements ISystemAdminClinicServicesService.SaveWaitList
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveSignaturepad(ByVal entity As SignaturePadDatasetEntity) As SignaturePadDatasetEntity Implements ISystemAdminClinicServicesService.SaveSignaturepad
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveRisk(ByVal entity As RiskDatasetEntity) As RiskDatasetEntity Implements ISystemAdminClinicServicesService.SaveRisk
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveProgramParticipation(ByVal entity As ProgramParticipationDatasetEntity) As ProgramParticipationDatasetEntity Implements ISystemAdminClinicServicesService.SaveProgramParticipation
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveOrganization(ByVal entity As OrganizationDatasetEntity) As OrganizationDatasetEntity Implements ISystemAdminClinicServicesService.SaveOrganization
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveNutritionEducationTopics(ByVal entity As NutritionEdTopicsDatasetEntity) As NutritionEdTopicsDatasetEntity Implements ISystemAdminClinicServicesService.SaveNutritionEducationTopics
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveNutritionEducationTitles(ByVal entity As NutritionEducationTitlesDatasetEntity) As NutritionEducationTitlesDatasetEntity Implements ISystemAdminClinicServicesService.SaveNutritionEducationTitles
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveIncomeGuidelines(ByVal entity As IncomeGuidelinesDatasetEntity) As IncomeGuidelinesDatasetEntity Implements ISystemAdminClinicServicesService.SaveIncomeGuidelines
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveClinicStaffingProfiles(ByVal entity As ClinicStaffingProfileDatasetEntity) As ClinicStaffingProfileDatasetEntity Implements ISystemAdminClinicServicesService.SaveClinicStaffingProfiles
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveClinicEducator(ByVal entity As ClinicEducatorDatasetEntity) As ClinicEducatorDatasetEntity Implements ISystemAdminClinicServicesService.SaveClinicEducator
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveBFPCSetup(ByVal entity As BFPCSetupDatasetEntity) As BFPCSetupDatasetEntity Implements ISystemAdminClinicServicesService.SaveBFPCSetup
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveBFPCDocumentation(ByVal entity As BFPCDocumentationDatasetEntity) As BFPCDocumentationDatasetEntity Implements ISystemAdminClinicServicesService.SaveBFPCDocumentation
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveInterviewStarters(ByVal entity As InterviewStartersDatasetEntity) As InterviewStartersDatasetEntity Implements ISystemAdminClinicServicesService.SaveInterviewStarters
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveEmergencyPrep(ByVal entity As EmergencyPrepDataSetEntity) As EmergencyPrepDataSetEntity Implements ISystemAdminClinicServicesService.SaveEmergencyPrep
            Return Store(entity, entity.SessionID)
        End Function

        Public Function SaveCardReaderTexts(ByVal entity As CardReaderTextDatasetEntity) As CardReaderTextDatasetEntity Implements ISystemAdminClinicServicesService.SaveCardReaderTexts
            Return Store(entity, entity.SessionID)
        End Function

        Public Function GetNutritionEducationTopicsWithPamphlets(ByVal sessionId As Guid, ByVal category As String) As NutritionEducationTopicsDatasetEntity Implements ISystemAdminClinicServicesService.GetNutritionEducationTopicsWithPamphlets
            Return Lookup(Of NutritionEducationTopicsDatasetEntity)(sessionId, category)
        End Function

        Public Function GetFMGrowingSeason(ByVal sessionId As Guid, ByVal stateAbbreviation As String) As FMGrowingSeasonDatasetEntity Implements ISystemAdminClinicServicesService.GetFMGrowingSeason
            Return Lookup(Of FMGrowingSeasonDatasetEntity)(sessionId, stateAbbreviation)
        End Function

        Public Function SaveFMGrowingSeason(ByVal entity As FMGrowingSeasonDatasetEntity, ByVal stateAbbreviation As String) As FMGrowingSeasonDatasetEntity Implements ISystemAdminClinicServicesService.SaveFMGrowingSeason
            Return Store(entity, entity.SessionID, stateAbbreviation)
        End Function

        Public Function GetVendorPeerGroup(ByVal sessionId As Guid, ByVal vendorId As Guid) As VendorPeerGroupDatasetEntity Implements ISystemAdminClinicServicesService.GetVendorPeerGroup
            Return Lookup(Of VendorPeerGroupDatasetEntity)(sessionId, vendorId.ToString())
        End Function

        Public Function GetSurvey(ByVal sessionId As Guid, ByVal Id As Guid) As SurveyDatasetEntity Implements ISystemAdminClinicServicesService.GetSurvey
            Return Lookup(Of SurveyDatasetEntity)(sessionId, Id.ToString())
        End Function

        Public Function SaveSurvey(ByVal id As Guid, ByVal entity As SurveyDatasetEntity) As SurveyDatasetEntity Implements ISystemAdminClinicServicesService.SaveSurvey
            Return Store(entity, entity.SessionID, id.ToString())
        End Function

        ''' <summary>
        ''' A new entity holding one new survey, with its own Id.
        ''' </summary>
        Public Function GetNewSurvey(ByVal sessionId As Guid) As SurveyDatasetEntity Implements ISystemAdminClinicServicesService.GetNewSurvey
            CheckSession(sessionId)
            Return New SurveyDatasetEntity With {.SessionID = sessionId, .SurveyList = {New Survey With {.ID = Guid.NewGuid(), .isNew = True}}}
        End Function

        ''' <summary>
        ''' The stored search results that pass every filter that is given: the name within the
        ''' title, the clinic, the local agency, and the dates within the range.
        ''' </summary>
        Public Function GetSurveySearch(ByVal sessionId As Guid, ByVal surveyName As String, ByVal clinicID As Integer?, ByVal LocalAgencyID As Short?, ByVal startDate As Date?, ByVal endTime As Date?) As SurveySearchResultsDatasetEntity Implements ISystemAdminClinicServicesService.GetSurveySearch
            Dim results As SurveySearchResultsDatasetEntity = Lookup(Of SurveySearchResultsDatasetEntity)(sessionId)
            Return New SurveySearchResultsDatasetEntity With {.SessionID = sessionId, .SurveySearchResultList = (
                From result In If(results.SurveySearchResultList, {})
                Where (String.IsNullOrEmpty(surveyName) OrElse (result.TitleDc IsNot Nothing AndAlso result.TitleDc.IndexOf(surveyName, StringComparison.OrdinalIgnoreCase) >= 0)) _
                    AndAlso (Not clinicID.HasValue OrElse result.FFClinicID = clinicID) _
                    AndAlso (Not LocalAgencyID.HasValue OrElse result.FFLocalAgencyID = LocalAgencyID) _
                    AndAlso (Not startDate.HasValue OrElse result.BeginDtDate >= startDate) _
                    AndAlso (Not endTime.HasValue OrElse result.EndDtDate <= endTime)
                Select result).ToArray()}
        End Function

        ''' <summary>
        ''' The stored signature pad prompts of this signature type and output language.
        ''' </summary>
        Public Function GetSignaturePadTextByCode(ByVal sessionId As Guid, ByVal typeCode As String, ByVal languageCode As String) As SignaturePadDatasetEntity Implements ISystemAdminClinicServicesService.GetSignaturePadTextByCode
            Dim signaturePad As SignaturePadDatasetEntity = Lookup(Of SignaturePadDatasetEntity)(sessionId)
            Return New SignaturePadDatasetEntity With {.SessionID = sessionId, .SignaturePadPromptList = (
                From prompt In If(signaturePad.SignaturePadPromptList, {})
                Where prompt.SignatureTypeCd = typeCode AndAlso prompt.OutputLanguageCd = languageCode
                Select prompt).ToArray()}
        End Function

        ''' <summary>
        ''' Hands out count consecutive ids for the id type and clinic, and returns the first.
        ''' </summary>
        Public Function GetClinicRosterIds(ByVal sessionId As Guid, ByVal idType As String, ByVal ClnID As Guid, ByVal count As Integer) As Integer Implements ISystemAdminClinicServicesService.GetClinicRosterIds
            CheckSession(sessionId)
            Dim key As String = idType & "|" & ClnID.ToString()
            SyncLock _rosterIds
                Dim nextId As Integer = 1
                If _rosterIds.ContainsKey(key) Then
                    nextId = _rosterIds(key)
                End If
                _rosterIds(key) = nextId + count
                Return nextId
            End SyncLock
        End Function

        ''' <summary>
        ''' Checks the session and returns the merge entity it received.
        ''' </summary>
        Public Function MergebBenefitFamilyData(ByVal entity As MergeUtilityEntity) As MergeUtilityEntity Implements ISystemAdminClinicServicesService.MergebBenefitFamilyData
            CheckSession(entity.SessionID)
            Return entity
        End Function

    End Class

End Namespace
