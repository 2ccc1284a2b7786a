Imports TALMEBEX
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports Xunit

''' <summary>
''' One test for each data job: what is saved comes back from its Get, keyed calls get the data of
''' their key, and lookups return what the server holds; each suppressRelogin overload is called.
''' </summary>
Public Class DataJobTests
    Inherits ModuleTest

    ''' <summary>
    ''' A new Guid per test instance, since xUnit builds one instance for each test. A match on it
    ''' shows the data came from this test's own save or put, not from rows another test left on the
    ''' shared server.
    ''' </summary>
    Private ReadOnly Id As Guid = Guid.NewGuid()

    ''' <summary>
    ''' Servers is the collection fixture shared by the whole Module collection. The base
    ''' constructor signs in a new root work item and loads the module, so Service is ready before
    ''' any test body runs.
    ''' </summary>
    Public Sub New(ByVal servers As Servers)
        MyBase.New(servers)
    End Sub

    <Fact>
    Public Sub IncomeGuidelines()
        ' The save goes through the module's service, and the plain Get must hand back the row
        ' with the same ID.
        Service.SaveIncomeGuidelines(New IncomeGuidelinesDatasetEntity With {.IncomeGuidelineList = {New IncomeGuideline With {.ID = Id}}})
        Assert.Equal(Id, Service.GetIncomeGuidelines().IncomeGuidelineList(0).ID)
        ' The test makes no save call for the read-only list, so it puts the list on the server
        ' directly; both Get overloads must then return that row.
        Servers.Server.Put(New IncomeGuidelinesReadOnlyDatasetEntity With {.IncomeGuidelineROList = {New IncomeGuidelineRO With {.ID = Id}}})
        Assert.Equal(Id, Service.GetIncomeGuidelinesReadOnly().IncomeGuidelineROList(0).ID)
        Assert.Equal(Id, Service.GetIncomeGuidelinesReadOnly(True).IncomeGuidelineROList(0).ID)
    End Sub

    <Fact>
    Public Sub InterviewStarters()
        ' Both Get overloads must reach the same saved row.
        Service.SaveInterviewStarters(New InterviewStartersDatasetEntity With {.InterviewStarterList = {New InterviewStarter With {.ID = Id}}})
        Assert.Equal(Id, Service.GetInterviewStarters().InterviewStarterList(0).ID)
        Assert.Equal(Id, Service.GetInterviewStarters(True).InterviewStarterList(0).ID)
    End Sub

    <Fact>
    Public Sub NutritionEducationTopics()
        Service.SaveNutritionEducationTopics(New NutritionEdTopicsDatasetEntity With {.NutritionEducationTopicList = {New NutritionEducationTopic With {.ID = Id}}})
        Assert.Equal(Id, Service.GetNutritionEducationTopics().NutritionEducationTopicList(0).ID)
        ' The read-only topic row is built with no ID, so only the count is checked: Single fails
        ' unless each overload returns exactly one row.
        Servers.Server.Put(New NutritionEducationTopicsDatasetEntity With {.NutritionEducationTopicReadOnlyList = {New NutritionEducationTopicReadOnly()}})
        Assert.Single(Service.GetReadonlyNutritionEducationTopics().NutritionEducationTopicReadOnlyList)
        Assert.Single(Service.GetReadonlyNutritionEducationTopics(True).NutritionEducationTopicReadOnlyList)

        ' Two pamphlet rows are put under the key Breastfeeding. A lookup by that key must return
        ' both, while a key with nothing stored gives a dataset whose list is Nothing rather than
        ' an empty array.
        Servers.Server.Put(New NutritionEducationTopicsDatasetEntity With {.PamphletItemsReadOnlyList = {New PamphletItemsReadOnly(), New PamphletItemsReadOnly()}}, "Breastfeeding")
        ' This lookup goes through the generated client, opened on the server endpoint by its
        ' configuration name, instead of through Service. It passes the session ID that is held in
        ' the root work item's Items.
        Using client As New SystemAdminClinicServicesServiceClient("SystemAdminClinicServicesServiceEndPoint")
            Dim sessionId As Guid = CType(RootWorkItem.Items.Get("SessionID"), Guid)
            Assert.Equal(2, client.GetNutritionEducationTopicsWithPamphlets(sessionId, "Breastfeeding").PamphletItemsReadOnlyList.Length)
            Assert.Null(client.GetNutritionEducationTopicsWithPamphlets(sessionId, "Infant").PamphletItemsReadOnlyList)
        End Using
    End Sub

    <Fact>
    Public Sub NutritionEducationTitles()
        Service.SaveNutritionEducationTitles(New NutritionEducationTitlesDatasetEntity With {.NutritionEdClassList = {New NutritionEdClass With {.ID = Id}}})
        Assert.Equal(Id, Service.GetNutritionEducationTitles().NutritionEdClassList(0).ID)
    End Sub

    <Fact>
    Public Sub NutritionEducationSubTopics()
        ' The save and get names differ (SaveNutritionEducationSubTopic,
        ' GetNutritionEducationSubTopicDatasetEntity), but they must reach the same stored rows.
        Service.SaveNutritionEducationSubTopic(New NutritionEducationSubTopicDatasetEntity With {.SubTopicNutritionEducationTopicList = {New SubTopicNutritionEducationTopic With {.ID = Id}}})
        Assert.Equal(Id, Service.GetNutritionEducationSubTopicDatasetEntity().SubTopicNutritionEducationTopicList(0).ID)
    End Sub

    <Fact>
    Public Sub NutritionEducationTopicPamphlets()
        ' NETopicPamphlet rows are traced by the isNew flag set to True instead of by an ID.
        Service.SaveNETopicPamphlets(New NETopicPamphletsDatasetEntity With {.NETopicPamphletList = {New NETopicPamphlet With {.isNew = True}}})
        Assert.True(Service.GetNETopicPamphlets().NETopicPamphletList(0).isNew)
    End Sub

    <Fact>
    Public Sub ProgramParticipation()
        Service.SaveProgramParticipation(New ProgramParticipationDatasetEntity With {.ProgramTypeList = {New ProgramType With {.ID = Id}}})
        Assert.Equal(Id, Service.GetProgramParticipation().ProgramTypeList(0).ID)
        Assert.Equal(Id, Service.GetProgramParticipation(True).ProgramTypeList(0).ID)
    End Sub

    <Fact>
    Public Sub Organizations()
        Service.SaveOrganization(New OrganizationDatasetEntity With {.OrganizationList = {New Organization With {.ID = Id}}})
        Assert.Equal(Id, Service.GetOrganization().OrganizationList(0).ID)
        ' GetOrganization returns the editable list saved just above, while GetOrganizations
        ' returns the read-only list put here. The two names read different datasets.
        Servers.Server.Put(New OrganizationReadOnlyDatasetEntity With {.OrganizationReadOnlyList = {New OrganizationReadOnly With {.ID = Id}}})
        Assert.Equal(Id, Service.GetOrganizations().OrganizationReadOnlyList(0).ID)
        Assert.Equal(Id, Service.GetOrganizations(True).OrganizationReadOnlyList(0).ID)
    End Sub

    <Fact>
    Public Sub Risk()
        Service.SaveRisk(New RiskDatasetEntity With {.ParticipantRiskCodeList = {New ParticipantRiskCode With {.ID = Id}}})
        Assert.Equal(Id, Service.GetRisk().ParticipantRiskCodeList(0).ID)
        Assert.Equal(Id, Service.GetRisk(True).ParticipantRiskCodeList(0).ID)
    End Sub

    <Fact>
    Public Sub BloodWorkRiskValues()
        ' The test makes no save for blood work values; the isChanged flag on the put row is the
        ' value traced through both overloads.
        Servers.Server.Put(New BloodWorkRiskValueDataSetEntity With {.BloodRiskValueList = {New BloodRiskValue With {.isChanged = True}}})
        Assert.True(Service.GetBloodWorkRiskValues().BloodRiskValueList(0).isChanged)
        Assert.True(Service.GetBloodWorkRiskValues(True).BloodRiskValueList(0).isChanged)
    End Sub

    <Fact>
    Public Sub GrowthData()
        Servers.Server.Put(New GrowthDataDatasetEntity With {.GrowthDataList = {New GrowthData With {.ID = Id}}})
        Assert.Equal(Id, Service.GetGrowthData().GrowthDataList(0).ID)
        Assert.Equal(Id, Service.GetGrowthData(True).GrowthDataList(0).ID)
    End Sub

    <Fact>
    Public Sub Surveys()
        Servers.Server.Put(New SurveyReadonlyDatasetEntity With {.SurveyReadonlyList = {New SurveyReadonly With {.ID = Id}}})
        Assert.Equal(Id, Service.GetSurveys().SurveyReadonlyList(0).ID)
        Assert.Equal(Id, Service.GetSurveys(True).SurveyReadonlyList(0).ID)

        ' GetNewSurvey supplies a survey whose first row already has an ID. That ID is the key for
        ' SaveSurvey and GetSurvey, so the edited title must come back under it. The test's own Id
        ' was never saved as a survey, so it gives a Nothing list.
        Dim survey As SurveyDatasetEntity = Service.GetNewSurvey()
        Dim surveyId As Guid = survey.SurveyList(0).ID
        survey.SurveyList(0).TitleDc = "Breastfeeding support"
        Service.SaveSurvey(surveyId, survey)
        Assert.Equal("Breastfeeding support", Service.GetSurvey(surveyId).SurveyList(0).TitleDc)
        Assert.Null(Service.GetSurvey(Id).SurveyList)
    End Sub

    <Fact>
    Public Sub SurveySearch()
        ' Four rows, each differing from the first in one way: the second swaps clinic 12 and
        ' agency 3, the third lies outside the search window, and the fourth has a title without
        ' flu. Only the first meets every criterion of the search below.
        Dim results As SurveySearchResult() = {
            New SurveySearchResult With {.TitleDc = "Flu shots", .FFClinicID = 12, .FFLocalAgencyID = 3S, .BeginDtDate = #3/1/2026#, .EndDtDate = #3/31/2026#},
            New SurveySearchResult With {.TitleDc = "Flu shots", .FFClinicID = 3, .FFLocalAgencyID = 12S, .BeginDtDate = #3/1/2026#, .EndDtDate = #3/31/2026#},
            New SurveySearchResult With {.TitleDc = "Flu shots", .FFClinicID = 12, .FFLocalAgencyID = 3S, .BeginDtDate = #5/1/2026#, .EndDtDate = #5/31/2026#},
            New SurveySearchResult With {.TitleDc = "Clinic hours", .FFClinicID = 12, .FFLocalAgencyID = 3S, .BeginDtDate = #3/1/2026#, .EndDtDate = #3/31/2026#}}
        Servers.Server.Put(New SurveySearchResultsDatasetEntity With {.SurveySearchResultList = results})

        ' The test expects lowercase flu to match the title Flu shots. Clinic 12 with agency 3
        ' rules out the swapped row, and the window rules out the later one. Single throws unless
        ' exactly one row is left.
        Dim found As SurveySearchResult() = Service.GetSurveySearchResults("flu", 12, 3S, #2/1/2026#, #4/1/2026#).SurveySearchResultList
        ' FFClinicID is a nullable Integer, so the expected 12 is wrapped as Integer? to give both
        ' Assert.Equal arguments the same type; the same holds for the begin date.
        Assert.Equal(New Integer?(12), found.Single().FFClinicID)
        Assert.Equal(New Date?(#3/1/2026#), found.Single().BeginDtDate)
        ' With every criterion Nothing, no row is filtered out and all 4 come back.
        Assert.Equal(4, Service.GetSurveySearchResults(Nothing, Nothing, Nothing, Nothing, Nothing).SurveySearchResultList.Length)
    End Sub

    <Fact>
    Public Sub WaitList()
        Service.SaveWaitList(New WaitlistDatasetEntity With {.WaitListCriteriaList = {New WaitListCriteria With {.ID = Id}}})
        Assert.Equal(Id, Service.GetWaitList().WaitListCriteriaList(0).ID)
        Assert.Equal(Id, Service.GetWaitList(True).WaitListCriteriaList(0).ID)
    End Sub

    <Fact>
    Public Sub SignaturePad()
        ' The third prompt swaps the type and language codes of the first. The lookup by CONSENT
        ' and SPA must return only the first row, so each code is matched to its own field and the
        ' ENG prompt is left out.
        Service.SaveSignaturepad(New SignaturePadDatasetEntity With {.SignaturePadPromptList = {
            New SignaturePadPrompt With {.ID = Id, .SignatureTypeCd = "CONSENT", .OutputLanguageCd = "SPA"},
            New SignaturePadPrompt With {.SignatureTypeCd = "CONSENT", .OutputLanguageCd = "ENG"},
            New SignaturePadPrompt With {.SignatureTypeCd = "SPA", .OutputLanguageCd = "CONSENT"}}})
        ' GetSignaturepad takes no codes and must return all 3 saved prompts.
        Assert.Equal(3, Service.GetSignaturepad().SignaturePadPromptList.Length)
        Assert.Equal(Id, Service.GetSignaturePadTextByCode("CONSENT", "SPA").SignaturePadPromptList.Single().ID)

        Servers.Server.Put(New SignaturePadPromptReadonlyDatasetEntity With {.SignaturePadPromptReadonlyList = {New SignaturePadPromptReadonly With {.ID = Id}}})
        Assert.Equal(Id, Service.GetSignaturePadPrompts().SignaturePadPromptReadonlyList(0).ID)
        Assert.Equal(Id, Service.GetSignaturePadPrompts(True).SignaturePadPromptReadonlyList(0).ID)
    End Sub

    <Fact>
    Public Sub ClinicEducators()
        Servers.Server.Put(New ClinicEdudatorReadOnlyDatasetEntity With {.ClinicEducatorReadOnlyList = {New ClinicEducatorReadOnly With {.ID = Id}}})
        ' The put list carries no user name, so these asserts only show that the put educators
        ' come back when nurse01 is passed, on both overloads.
        Assert.Equal(Id, Service.GetClinicEducators("nurse01").ClinicEducatorReadOnlyList(0).ID)
        Assert.Equal(Id, Service.GetClinicEducators("nurse01", True).ClinicEducatorReadOnlyList(0).ID)
        Service.SaveClinicEducator(New ClinicEducatorDatasetEntity With {.ClinicEducatorList = {New ClinicEducator With {.ID = Id}}})
        Assert.Equal(Id, Service.GetClinicEducator().ClinicEducatorList(0).ID)
    End Sub

    <Fact>
    Public Sub ClinicStaffing()
        Service.SaveClinicStaffing(New ClinicStaffingProfileDatasetEntity With {.ClinicStaffingList = {New ClinicStaffing With {.ID = Id}}})
        Assert.Equal(Id, Service.GetClinicStaffing().ClinicStaffingList(0).ID)
    End Sub

    <Fact>
    Public Sub BreastfeedingPeerCounselors()
        Servers.Server.Put(New BFPCReadOnlyDatasetEntity With {.BFPCReadonlyList = {New BFPCReadonly With {.ID = Id}}})
        Assert.Equal(Id, Service.GetBFPCs().BFPCReadonlyList(0).ID)
        Assert.Equal(Id, Service.GetBFPCs(True).BFPCReadonlyList(0).ID)
        Service.SaveBFPCSetup(New BFPCSetupDatasetEntity With {.BFPeerCounselorList = {New BFPeerCounselor With {.ID = Id}}})
        Assert.Equal(Id, Service.GetBFPCSetup().BFPeerCounselorList(0).ID)
        Service.SaveBFPCDocumentation(New BFPCDocumentationDatasetEntity With {.BFPCDocTypeList = {New BFPCDocType With {.ID = Id}}})
        Assert.Equal(Id, Service.GetBFPCDocumentation().BFPCDocTypeList(0).ID)
        Assert.Equal(Id, Service.GetBFPCDocumentation(True).BFPCDocTypeList(0).ID)
    End Sub

    <Fact>
    Public Sub HotCardReasons()
        Servers.Server.Put(New HotCardReasonDatasetEntity With {.HotCardReasonReadOnlyList = {New HotCardReasonReadOnly With {.ID = Id}}})
        Assert.Equal(Id, Service.GetHotCardReasons().HotCardReasonReadOnlyList(0).ID)
        Assert.Equal(Id, Service.GetHotCardReasons(True).HotCardReasonReadOnlyList(0).ID)
    End Sub

    <Fact>
    Public Sub FarmersMarketGrowingSeason()
        ' The growing season is saved under the key OK. A Get for TX, with nothing saved under it,
        ' returns a dataset with a Nothing list, so the season is kept per key.
        Service.SaveFMGrowingSeason(New FMGrowingSeasonDatasetEntity With {.FMGrowingSeasonList = {New FMGrowingSeason With {.ID = Id}}}, "OK")
        Assert.Equal(Id, Service.GetFMGrowingSeason("OK").FMGrowingSeasonList(0).ID)
        Assert.Null(Service.GetFMGrowingSeason("TX").FMGrowingSeasonList)
        Servers.Server.Put(New FMGrowingSeasonReadonlyDatasetEntity With {.FMGrowingSeasonReadonlyList = {New FMGrowingSeasonReadonly With {.ID = Id}}})
        Assert.Equal(Id, Service.GetFMGrowingSeasonReadonly().FMGrowingSeasonReadonlyList(0).ID)
        Assert.Equal(Id, Service.GetFMGrowingSeasonReadonly(True).FMGrowingSeasonReadonlyList(0).ID)
    End Sub

    <Fact>
    Public Sub FarmersMarketCounts()
        ' Two different counts, 41 and 17, are put so that each Get is seen to read its own
        ' dataset and not the other's.
        Servers.Server.Put(New FarmerMarketCountDatasetEntity With {.FarmersMarketCountList = {New FarmersMarketCount With {.PartCount = 41}}})
        Servers.Server.Put(New ParticipantFarmerCountDataSetEntity With {.ParticipantFarmerCountList = {New ParticipantFarmerCount With {.PartCount = 17}}})
        Assert.Equal(New Integer?(41), Service.GetFarmersMarketCount().FarmersMarketCountList(0).PartCount)
        Assert.Equal(New Integer?(17), Service.GetParticipantFarmerCount().ParticipantFarmerCountList(0).PartCount)
    End Sub

    <Fact>
    Public Sub ClinicRosterIds()
        ' The expected values read as a counter for each kind and ID: the first FAMILY call, with
        ' 5, returns 1, and the next returns 6, which is 1 plus that 5. PARTICIPANT with the same
        ' ID starts its own count at 1.
        Assert.Equal(1, Service.GetClinicRosterIds("FAMILY", Id, 5))
        Assert.Equal(6, Service.GetClinicRosterIds("FAMILY", Id, 2))
        Assert.Equal(1, Service.GetClinicRosterIds("PARTICIPANT", Id, 2))
    End Sub

    <Fact>
    Public Sub EmergencyPreparation()
        ' Only the entity returned by the save is checked; these tests make no matching Get for
        ' emergency preparation.
        Dim saved As EmergencyPrepDataSetEntity = Service.SaveEmergencyPrep(New EmergencyPrepDataSetEntity With {.StateRxList = {New StateRx With {.ID = Id}}})
        Assert.Equal(Id, saved.StateRxList(0).ID)
    End Sub

    <Fact>
    Public Sub UIOutputTemplates()
        ' Templates are traced by Name, set to Food list, because no ID is set.
        Servers.Server.Put(New UIOutputTemplateDatasetEntity With {.UIOutputTemplateReadOnlyList = {New UIOutputTemplateReadOnly With {.Name = "Food list"}}})
        Assert.Equal("Food list", Service.GetUIOutputTemplates().UIOutputTemplateReadOnlyList(0).Name)
        Assert.Equal("Food list", Service.GetUIOutputTemplates(True).UIOutputTemplateReadOnlyList(0).Name)
    End Sub

    <Fact>
    Public Sub VendorPeerGroup()
        ' The put is keyed by Id.ToString(), and the test expects GetVendorPeerGroup(Id) to find
        ' it. A different Guid finds nothing and gives a Nothing list.
        Servers.Server.Put(New VendorPeerGroupDatasetEntity With {.VendorPGFactorsList = {New VendorPGFactors With {.Vend_ID = Id}}}, Id.ToString())
        Assert.Equal(Id, Service.GetVendorPeerGroup(Id).VendorPGFactorsList(0).Vend_ID)
        Assert.Null(Service.GetVendorPeerGroup(Guid.NewGuid()).VendorPGFactorsList)
    End Sub

    <Fact>
    Public Sub MergeBenefitFamilyData()
        ' The caller sets no session ID, yet the returned entity must keep FromId and carry the
        ' SessionID held in the root work item.
        Dim merged As MergeUtilityEntity = Service.MergeBenefitFamilyData(New MergeUtilityEntity With {.FromId = Id, .ToId = Guid.Empty})
        Assert.Equal(Id, merged.FromId)
        Assert.Equal(RootWorkItem.Items.Get("SessionID"), merged.SessionID)
    End Sub

    <Fact>
    Public Sub CardReaderTexts()
        ' The same pattern as income guidelines: the editable list is saved and read back, then
        ' the read-only list is put and read through both overloads.
        Service.SaveCardReaderTexts(New CardReaderTextDatasetEntity With {.CardReaderTextList = {New CardReaderText With {.ID = Id}}})
        Assert.Equal(Id, Service.GetCardREaderTexts().CardReaderTextList(0).ID)
        Servers.Server.Put(New CardReaderTextReadOnlyDatasetEntity With {.CardReaderTextReadOnlyList = {New CardReaderTextReadOnly With {.ID = Id}}})
        Assert.Equal(Id, Service.GetCardREaderTextsReadOnly().CardReaderTextReadOnlyList(0).ID)
        Assert.Equal(Id, Service.GetCardREaderTextsReadOnly(True).CardReaderTextReadOnlyList(0).ID)
    End Sub
End Class
