' Client-side wrappers that fetch and save pamphlet, nutrition-education topic and subtopic, risk
' and survey data through a SystemAdminClinicServicesServiceClient built on the shared _endPoint.
' Each method reads the session Guid stored under "SessionID" in the _workitem items, calls the
' remote operation inside a Using block, and returns the entity the server sends back. A fault
' whose message is "Session does not exist" sets a relogin flag, calls
' IAuthenticationService.Authenticate and then repeats the same call recursively; other faults go
' to ReThrowException. For any other exception, the MsgBoxResult returned by ReThrowException
' decides between rerunning the call on Retry and calling CloseApplication. The Boolean overloads
' take suppressRelogin, which hands an expired-session fault to ReThrowException instead of
' running the login steps.
Imports TALMEBEX.SystemAdministration.ServiceInterfaces
Imports MSDN = TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports MSB = TALMEBEX.Services.Base.BusinessObjects
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Collections
Imports Microsoft.Practices.CompositeUI.Utility
Imports Microsoft.Practices.CompositeUI.Services
Imports System.ServiceModel
Imports TALMEBEX.SystemAdministration
Imports TALMEBEX.Infrastructure.Interface

Namespace SystemAdminCSProxyService
    Partial Public Class SystemAdminClinicService
        Implements ISystemAdminClinicService

        ''' <summary>
        ''' Loads the pamphlet dataset for the current session; it returns Nothing when a handler
        ''' runs and produces no result.
        ''' </summary>
        Public Function GetNETopicPamphlets() As MSDN.NETopicPamphletsDatasetEntity Implements ISystemAdminClinicService.GetNETopicPamphlets
            Dim entity As MSDN.NETopicPamphletsDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                ' The Try wraps the Using, so the client is disposed before any catch handler
                ' runs, and each recursive retry below opens a new client.
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' If no "SessionID" is stored, the Guid stays at its default value and is
                    ' still sent; the server's answer then decides what happens.
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity = clinicService.GetNETopicPamphlets(sessionID)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                ' Expiry is recognised only by this exact message text, compared ignoring case
                ' under the current culture; any other message falls through to ReThrowException.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' The flag is stored on the root work item, not on _workitem, and it is set
                    ' before Authenticate runs.
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    ' The True argument makes the service lookup require that
                    ' IAuthenticationService is registered, rather than return Nothing.
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' The recursive call repeats the whole method and reads "SessionID" again
                    ' after the login; each further expiry logs in and recurses again, and no
                    ' count is kept.
                    entity = GetNETopicPamphlets()
                Else
                    ' These faults carry the service exception detail but a different message, so
                    ' they go to ReThrowException; if that returns, entity stays Nothing.
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ' This catch must stay below the FaultException(Of ...) catch, because that
                ' generic type derives from FaultException and would otherwise never be reached.
                ' If ReThrowException returns here, the method returns Nothing.
                ReThrowException(ex)

            Catch ex As Exception
                ' Any exception that is not a FaultException lands here, and the MsgBoxResult that
                ' ReThrowException returns steers the next step.
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    ' Retry reruns the whole method with a fresh client; any other result that
                    ' passes the check ends in CloseApplication, after which entity, still
                    ' Nothing, is returned.
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        entity = GetNETopicPamphlets()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            Return entity
        End Function

        ''' <summary>
        ''' Saves pamphlet changes and returns the entity the server sends back, not the argument;
        ''' the argument's SessionID may be overwritten on the way.
        ''' </summary>
        Public Function SaveNETopicPamphlets(ByVal entity As MSDN.NETopicPamphletsDatasetEntity) As MSDN.NETopicPamphletsDatasetEntity Implements ISystemAdminClinicService.SaveNETopicPamphlets
            Dim coEntity As MSDN.NETopicPamphletsDatasetEntity = Nothing
            Dim sessionID As Guid
            Dim currentSessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' Only the save methods check that _workitem is not Nothing; when it is
                    ' Nothing or has no "SessionID", the entity goes out with whatever SessionID
                    ' it already carries.
                    If Not _workitem Is Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                        ' Keeps the entity's session in step with the work item, so an entity
                        ' built under an earlier session is saved under the current one.
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If
                    End If
                    coEntity = clinicService.SaveNETopicPamphlets(entity)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    ' After Authenticate the work item is read again for the new session Guid; if
                    ' the key is absent, currentSessionID stays at its default and that value is
                    ' written into the entity.
                    If _workitem.Items.Contains("SessionID") Then
                        currentSessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = currentSessionID
                    ' The recursive save sends the same entity object, now carrying the refreshed
                    ' SessionID, through the full path again, including the session stamp at the
                    ' top.
                    coEntity = SaveNETopicPamphlets(entity)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        ' Retry resubmits the same entity, and the session stamp at the top is
                        ' applied again in the new call.
                        coEntity = SaveNETopicPamphlets(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return coEntity
        End Function

        ''' <summary>
        ''' Reads the read-only nutrition education topic list; this parameterless overload always
        ''' logs in again when the session has expired.
        ''' </summary>
        Public Function GetReadonlyNutritionEducationTopics() As MSDN.NutritionEducationTopicsDatasetEntity Implements ISystemAdminClinicService.GetReadonlyNutritionEducationTopics
            Dim entity As MSDN.NutritionEducationTopicsDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' The topics come from the service's read-only operation, and nothing in this
                    ' method changes them.
                    entity = clinicService.GetReadonlyNutritionEducationTopics(sessionID)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    entity = GetReadonlyNutritionEducationTopics()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                ' Same Retry or CloseApplication choice as in the pamphlet fetch; a Retry reruns
                ' this overload from the start.
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        entity = GetReadonlyNutritionEducationTopics()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            Return entity
        End Function

        ''' <summary>
        ''' suppressRelogin rethrows an expired session instead of setting the flag and calling
        ''' Authenticate.
        ''' </summary>
        Public Function GetReadonlyNutritionEducationTopics(ByVal suppressRelogin As Boolean) As MSDN.NutritionEducationTopicsDatasetEntity Implements ISystemAdminClinicService.GetReadonlyNutritionEducationTopics
            ' With suppressRelogin False this works like the parameterless overload; with True, an
            ' expired session goes to ReThrowException, and neither the SetForLoginAgain flag nor
            ' Authenticate is used.
            Dim entity As MSDN.NutritionEducationTopicsDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity = clinicService.GetReadonlyNutritionEducationTopics(sessionID)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' Example: suppressRelogin = True and the server reports "Session does not
                    ' exist", so the Else branch passes ex to ReThrowException and skips the flag
                    ' and the login.
                    If Not suppressRelogin Then
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    Else
                        ReThrowException(ex)
                    End If
                    ' Reached only after a login, so the parameterless overload may log in again.
                    entity = GetReadonlyNutritionEducationTopics()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                ' Unlike the expiry path above, which switches to the parameterless overload, this
                ' non-fault path reruns the Boolean overload.
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        ' The retry keeps suppressRelogin.
                        entity = GetReadonlyNutritionEducationTopics(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            Return entity
        End Function

        ''' <summary>
        ''' Fetches the nutrition education subtopic dataset through the service's
        ''' GetNutritionEducationSubTopics operation, with the same session, relogin and retry
        ''' handling as the pamphlet fetch.
        ''' </summary>
        Public Function GetNutritionEducationSubTopicDatasetEntity() As MSDN.NutritionEducationSubTopicDatasetEntity Implements ISystemAdminClinicService.GetNutritionEducationSubTopicDatasetEntity
            Dim entity As MSDN.NutritionEducationSubTopicDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity = clinicService.GetNutritionEducationSubTopics(sessionID)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' The retry after the login calls this wrapper, not the service operation
                    ' directly, so the session is looked up again.
                    entity = GetNutritionEducationSubTopicDatasetEntity()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        entity = GetNutritionEducationSubTopicDatasetEntity()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            Return entity
        End Function

        ''' <summary>
        ''' Saves subtopic changes through the service's SaveNutritionEducationSubTopics and returns
        ''' the server's copy; the argument's SessionID is brought up to date first.
        ''' </summary>
        Public Function SaveNutritionEducationSubTopic(ByVal entity As MSDN.NutritionEducationSubTopicDatasetEntity) As MSDN.NutritionEducationSubTopicDatasetEntity Implements ISystemAdminClinicService.SaveNutritionEducationSubTopic
            Dim coEntity As MSDN.NutritionEducationSubTopicDatasetEntity = Nothing
            Dim sessionID As Guid
            Dim currentSessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If Not _workitem Is Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If
                    End If
                    coEntity = clinicService.SaveNutritionEducationSubTopics(entity)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    If _workitem.Items.Contains("SessionID") Then
                        currentSessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = currentSessionID
                    ' On a repeated expiry this recursion logs in and restamps the entity each
                    ' time.
                    coEntity = SaveNutritionEducationSubTopic(entity)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        coEntity = SaveNutritionEducationSubTopic(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return coEntity
        End Function

        ''' <summary>
        ''' Loads the risk dataset; an expired session always triggers a login and a rerun of this
        ''' overload.
        ''' </summary>
        Public Function GetRisk() As MSDN.RiskDatasetEntity Implements ISystemAdminClinicService.GetRisk
            Dim entity As MSDN.RiskDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity = clinicService.GetRisk(sessionID)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' After the login this method calls itself, so the next call uses whatever
                    ' "SessionID" the work item holds once Authenticate has run.
                    entity = GetRisk()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        entity = GetRisk()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            Return entity
        End Function

        ''' <summary>
        ''' suppressRelogin rethrows an expired session instead of logging in.
        ''' </summary>
        Public Function GetRisk(ByVal suppressRelogin As Boolean) As MSDN.RiskDatasetEntity Implements ISystemAdminClinicService.GetRisk
            ' Same as the parameterless GetRisk, except that suppressRelogin = True sends an
            ' expired-session fault to ReThrowException instead of running the login steps.
            Dim entity As MSDN.RiskDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity = clinicService.GetRisk(sessionID)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    If Not suppressRelogin Then
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    Else
                        ReThrowException(ex)
                    End If
                    ' The rerun after expiry uses the parameterless GetRisk, so suppressRelogin
                    ' does not carry into it, and a second expiry there logs in.
                    entity = GetRisk()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        ' Here, unlike the expiry path, the caller's suppressRelogin value is
                        ' passed on to the rerun.
                        entity = GetRisk(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            Return entity
        End Function

        ''' <summary>
        ''' Saves risk data in the same way as the other saves: stamp the current session, call
        ''' SaveRisk, and on expiry log in, restamp and resubmit.
        ''' </summary>
        Public Function SaveRisk(ByVal entity As MSDN.RiskDatasetEntity) As MSDN.RiskDatasetEntity Implements ISystemAdminClinicService.SaveRisk
            Dim coEntity As MSDN.RiskDatasetEntity = Nothing
            Dim sessionID As Guid
            Dim currentSessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If Not _workitem Is Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                        If Not entity.SessionID.Equals(sessionID) Then
                            entity.SessionID = sessionID
                        End If
                    End If
                    ' Callers see the server's version of the risk data only through the return
                    ' value of this method.
                    coEntity = clinicService.SaveRisk(entity)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    If _workitem.Items.Contains("SessionID") Then
                        currentSessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = currentSessionID
                    coEntity = SaveRisk(entity)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        coEntity = SaveRisk(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return coEntity
        End Function

        ''' <summary>
        ''' Loads the read-only survey dataset under the current session, logging in again and
        ''' rerunning itself whenever the session has expired.
        ''' </summary>
        Public Function GetSurveys() As MSDN.SurveyReadonlyDatasetEntity Implements ISystemAdminClinicService.GetSurveys
            Dim entity As MSDN.SurveyReadonlyDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity = clinicService.GetSurveys(sessionID)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' The rerun reads "SessionID" again, so the survey fetch uses the session that
                    ' exists after Authenticate.
                    entity = GetSurveys()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        entity = GetSurveys()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            Return entity
        End Function

        ''' <summary>
        ''' suppressRelogin rethrows an expired session instead of logging in.
        ''' </summary>
        Public Function GetSurveys(ByVal suppressRelogin As Boolean) As MSDN.SurveyReadonlyDatasetEntity Implements ISystemAdminClinicService.GetSurveys
            ' Same steps as the parameterless GetSurveys, with suppressRelogin choosing between
            ' logging in and passing an expired-session fault to ReThrowException.
            Dim entity As MSDN.SurveyReadonlyDatasetEntity = Nothing
            Dim sessionID As Guid

            Try
                Using clinicService As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity = clinicService.GetSurveys(sessionID)
                End Using

            Catch ex As FaultException(Of MSB.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' Example: suppressRelogin = False and the first call finds the session
                    ' expired, so the flag is set, Authenticate runs, and the parameterless
                    ' GetSurveys then fetches the data under the new session.
                    If Not suppressRelogin Then
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    Else
                        ReThrowException(ex)
                    End If
                    ' Reached only when suppressRelogin is False; a second expiry logs in again.
                    entity = GetSurveys()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)

            Catch ex As Exception
                Dim reRunResultValue As MsgBoxResult = ReThrowException(ex)
                If Not reRunResultValue.Equals(Nothing) Then
                    If reRunResultValue.Equals(MsgBoxResult.Retry) Then
                        ' Passing suppressRelogin keeps the caller's choice in force if the rerun
                        ' meets an expired session.
                        entity = GetSurveys(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            ' Nothing is returned when ReThrowException returns without a Retry that produces a
            ' result, or when CloseApplication returns.
            Return entity
        End Function

    End Class
End Namespace
