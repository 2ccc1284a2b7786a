' Proxy calls that load and save survey, wait-list, signature-pad and clinic-educator datasets
' through SystemAdminClinicServicesServiceClient, opening a new client on _endPoint for each call
' and disposing it when the call ends. Each call takes the current session Guid from the work
' item's "SessionID" item. Get methods pass it as an argument, and Save methods copy it onto the
' entity before sending. A fault whose message is "Session does not exist" stores a
' "SetForLoginAgain" flag on the root work item, calls IAuthenticationService.Authenticate and
' calls the same method again; GetWaitList(suppressRelogin) skips the flag and Authenticate when
' suppressRelogin is True. Other faults go to ReThrowException, and for any other exception the
' MsgBoxResult it returns chooses between returning the current data, retrying and
' CloseApplication.
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

Imports TALMEBEX.Infrastructure
Imports System.ServiceModel
Imports TALMEBEX.Services.Base.BusinessObjects

Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services



Namespace SystemAdminCSProxyService
Partial Public Class SystemAdminClinicService
    Implements ISystemAdminClinicService, System.IDisposable

#Region "Private Members"
#End Region

#Region "Service Functions"
    ''' <summary>
    ''' Fetches one survey dataset by Id. Unlike the other Get methods, its result starts as
    ''' Nothing, so any path that never assigns data returns Nothing rather than an empty entity.
    ''' </summary>
    Public Function GetSurvey(ByVal Id As Guid) As SurveyDatasetEntity Implements ISystemAdminClinicService.GetSurvey
        Dim data As SurveyDatasetEntity = Nothing
        Dim sessionID As System.Guid
        Try
            ' Using wraps the client in Try/Finally, so when an exception leaves this block the
            ' client is disposed before any Catch below runs, and every retry opens its own
            ' client.
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)

                ' If no "SessionID" item exists, sessionID keeps its default value and the
                ' call still goes ahead with it.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)

                End If

                ' The session id goes first, then Id; the reply replaces the Nothing held in data.
                data = client.GetSurvey(sessionID, Id)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            ' Only this exact message, compared ignoring case under the current culture, leads to
            ' relogin; any other TALMEBEXServiceException fault goes to ReThrowException.
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                ' The True flag goes into the root work item, not this one, under
                ' "SetForLoginAgain", and it is stored before Authenticate runs.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                ' The retry is a recursive call with the same Id. If the fault comes back, this
                ' handler runs again, and this code keeps no count of attempts.
                data = GetSurvey(Id)
            Else
                ' The value ReThrowException returns is ignored here, so if it returns rather than
                ' throws, data stays Nothing and is returned.
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ' This Catch has to follow the generic FaultException(Of ...) one, which derives from
            ' FaultException; in the other order the session check above could never be reached.
            ReThrowException(ex)
        Catch ex As System.Exception
            ' For any non-fault exception, the MsgBoxResult from ReThrowException chooses the
            ' outcome: zero returns data unchanged, Retry calls again, and anything else closes
            ' the application.
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            ' Nothing here is the enum's zero value, which no MsgBoxResult member uses, so this
            ' empty branch only matches a result outside the standard set and leaves data as it
            ' was.
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                data = GetSurvey(Id)

            Else
                ' Every result other than zero and Retry, such as Cancel or Abort, reaches
                ' CloseApplication; data is still returned afterwards if that call comes back.
                CloseApplication()
            End If
        End Try
        Return data
    End Function
    ''' <summary>
    ''' Saves the entity under Id. The session id travels inside the entity rather than as its own
    ''' argument, so it is matched to the work item's value before sending.
    ''' </summary>
    Public Function SaveSurvey(ByVal Id As Guid, ByVal entity As SurveyDatasetEntity) As SurveyDatasetEntity Implements ISystemAdminClinicService.SaveSurvey
        Dim data As SurveyDatasetEntity = Nothing
        Dim sessionID As System.Guid
        Dim reloginSessionID As System.Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                ' Only the Save methods check _workitem for Nothing. Without a work item, the
                ' entity is sent with whatever SessionID it already carries.
                If _workitem IsNot Nothing Then
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                        ' The entity is a reference object changed in place, so the caller's
                        ' object holds the work item's current session id after this call.
                        If entity.SessionID.Equals(sessionID) = False Then
                            entity.SessionID = sessionID
                        End If
                    End If
                End If

                ' The reply replaces data; if the service call throws, data keeps Nothing unless a
                ' retry assigns it.
                data = client.SaveSurvey(Id, entity)
            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then

                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                ' After Authenticate, the SessionID item is read again to pick up the new session.
                ' If the item is missing, reloginSessionID keeps its default value, and that value
                ' is written to the entity.
                If _workitem.Items.Contains("SessionID") Then
                    reloginSessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)

                End If

                ' The retried call copies the work item's SessionID onto the entity again when
                ' present, so this assignment decides the sent id only when the item is absent.
                entity.SessionID = reloginSessionID

                ' The retry recurses with the same Id and the same entity object, which now
                ' carries the relogin session id.
                data = SaveSurvey(Id, entity)
            Else
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                ' A user-chosen Retry resends the entity; its session id is only refreshed by the
                ' copy at the top of the call.
                data = SaveSurvey(Id, entity)

            Else
                CloseApplication()
            End If

        End Try
        Return data
    End Function
    ''' <summary>
    ''' Asks the service for a new survey dataset for the session. data starts as an empty
    ''' SurveyDatasetEntity, and callers get that back when no call assigns a reply.
    ''' </summary>
    Public Function GetNewSurvey() As SurveyDatasetEntity Implements ISystemAdminClinicService.GetNewSurvey
        Dim data As SurveyDatasetEntity = New SurveyDatasetEntity()
        Dim sessionID As System.Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)

                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                End If

                ' Only the session id is sent; the reply replaces the empty entity created above.
                data = client.GetNewSurvey(sessionID)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                ' The relogin retry recurses with no arguments, so each attempt reads SessionID
                ' afresh from the work item.
                data = GetNewSurvey()
            Else
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                data = GetNewSurvey()

            Else
                CloseApplication()
            End If

        End Try
        Return data
    End Function
    ''' <summary>
    ''' Runs a survey search. The Nullable filters may be passed with no value and are forwarded
    ''' unchanged to the service method named GetSurveySearch.
    ''' </summary>
    Public Function GetSurveySearchResults(ByVal surveyName As String, ByVal clinicID As System.Nullable(Of Integer), ByVal localAgencyID As System.Nullable(Of Short), ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As SurveySearchResultsDatasetEntity Implements ISystemAdminClinicService.GetSurveySearchResults

        Dim data As SurveySearchResultsDatasetEntity = New SurveySearchResultsDatasetEntity()
        Dim sessionID As System.Guid
        Try

            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)

                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                End If

                ' The argument order is session id, then surveyName, clinicID, localAgencyID,
                ' startDate and endDate, matching this method's own parameter order.
                data = client.GetSurveySearch(sessionID, surveyName, clinicID, localAgencyID, startDate, endDate)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                ' Both retry paths pass the same five filters again, so a repeated search asks for
                ' the same thing.
                data = GetSurveySearchResults(surveyName, clinicID, localAgencyID, startDate, endDate)
            Else
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                data = GetSurveySearchResults(surveyName, clinicID, localAgencyID, startDate, endDate)

            Else
                CloseApplication()
            End If

        End Try
        Return data
    End Function
    ''' <summary>
    ''' Loads the wait-list dataset for the session. This overload always takes the relogin path on
    ''' an expired session, and the suppressRelogin overload also falls back to it for its session
    ''' retry.
    ''' </summary>
    Public Function GetWaitList() As WaitlistDatasetEntity Implements ISystemAdminClinicService.GetWaitList
        Dim data As WaitlistDatasetEntity = New WaitlistDatasetEntity()
        Dim sessionID As System.Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)

                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                End If

                ' On success the reply replaces the empty WaitlistDatasetEntity, which is
                ' otherwise what a failed call returns.
                data = client.GetWaitList(sessionID)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                data = GetWaitList()
            Else
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                data = GetWaitList()

            Else
                CloseApplication()
            End If
        End Try
        Return data

    End Function
    ''' <summary>
    ''' With suppressRelogin set, an expired session is rethrown: no flag, no Authenticate, no
    ''' retry.
    ''' </summary>
    Public Function GetWaitList(ByVal suppressRelogin As Boolean) As WaitlistDatasetEntity Implements ISystemAdminClinicService.GetWaitList
        Dim data As WaitlistDatasetEntity = New WaitlistDatasetEntity()
        Dim sessionID As System.Guid
        Try

            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)

                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                End If

                data = client.GetWaitList(sessionID)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                ' Both branches fall through to the parameterless GetWaitList call after this If,
                ' so a second attempt, if reached, uses relogin handling whatever suppressRelogin
                ' was.
                If Not suppressRelogin Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                Else
                    ReThrowException(ex)
                End If
                ' With suppressRelogin the fault was rethrown above; the retry follows a login.
                data = GetWaitList()
            Else
                ' Faults with any other message skip both login and retry here, whatever
                ' suppressRelogin is.
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                ' The retry keeps suppressRelogin.
                data = GetWaitList(suppressRelogin)

            Else
                CloseApplication()
            End If
        End Try
        Return data

    End Function
    ''' <summary>
    ''' Saves the wait list. The entity alone is sent, with the work item's session id copied onto
    ''' it first, following the same steps as SaveSurvey without an Id.
    ''' </summary>
    Public Function SaveWaitList(ByVal entity As WaitlistDatasetEntity) As WaitlistDatasetEntity Implements ISystemAdminClinicService.SaveWaitList
        Dim data As WaitlistDatasetEntity = New WaitlistDatasetEntity()
        Dim sessionID As System.Guid
        Dim reloginSessionID As System.Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem IsNot Nothing Then
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                        If entity.SessionID.Equals(sessionID) = False Then
                            entity.SessionID = sessionID
                        End If
                    End If
                End If

                ' The service reply, not the entity passed in, is what this method returns on
                ' success.
                data = client.SaveWaitList(entity)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                If _workitem.Items.Contains("SessionID") Then
                    reloginSessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                End If

                ' reloginSessionID is filled only on this path; if SessionID is gone after
                ' Authenticate, the entity gets Guid's default value.
                entity.SessionID = reloginSessionID
                ' The retry sends the same entity object, so the caller sees the relogin session
                ' id on it afterwards.
                data = SaveWaitList(entity)
            Else
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                data = SaveWaitList(entity)

            Else
                CloseApplication()
            End If
        End Try
        ' Unlike SaveSurvey, data starts as a new empty WaitlistDatasetEntity, so a save that
        ' never completes returns an empty dataset rather than Nothing.
        Return data
    End Function
    ''' <summary>
    ''' Loads the signature-pad dataset for the session, with the same relogin and retry handling as
    ''' the parameterless GetWaitList.
    ''' </summary>
    Public Function GetSignaturepad() As SignaturePadDatasetEntity Implements ISystemAdminClinicService.GetSignaturepad
        Dim data As SignaturePadDatasetEntity = New SignaturePadDatasetEntity()
        Dim sessionID As System.Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)

                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                End If

                ' The reply replaces the empty SignaturePadDatasetEntity created above.
                data = client.GetSignaturepad(sessionID)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                data = GetSignaturepad()
            Else
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                data = GetSignaturepad()

            Else
                CloseApplication()
            End If
        End Try
        Return data
    End Function
    ''' <summary>
    ''' Saves the signature-pad entity after copying the work item's session id onto it; on an
    ''' expired session it logs in again and resends with the new id.
    ''' </summary>
    Public Function SaveSignaturepad(ByVal entity As SignaturePadDatasetEntity) As SignaturePadDatasetEntity Implements ISystemAdminClinicService.SaveSignaturepad
        Dim data As SignaturePadDatasetEntity = New SignaturePadDatasetEntity()
        Dim sessionID As System.Guid
        Dim reloginSessionID As System.Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem IsNot Nothing Then
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                        If entity.SessionID.Equals(sessionID) = False Then
                            entity.SessionID = sessionID
                        End If
                    End If
                End If

                ' Only the entity is sent, so the session id set on it above is the only session
                ' information the service receives.
                data = client.SaveSignaturepad(entity)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                If _workitem.Items.Contains("SessionID") Then
                    reloginSessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                End If

                ' Assigned even when the SessionID item is missing, in which case the entity
                ' carries the default Guid into the retry.
                entity.SessionID = reloginSessionID
                data = SaveSignaturepad(entity)
            Else
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                ' The user-chosen Retry resends the same entity object without a fresh login.
                data = SaveSignaturepad(entity)

            Else
                CloseApplication()
            End If
        End Try
        Return data
    End Function


    ''' <summary>
    ''' Loads the clinic educator dataset for the session, following the same pattern as the other
    ''' parameterless Get methods.
    ''' </summary>
    Public Function GetClinicEducator() As ClinicEducatorDatasetEntity Implements ISystemAdminClinicService.GetClinicEducator
        Dim data As ClinicEducatorDatasetEntity = New ClinicEducatorDatasetEntity()
        Dim sessionID As System.Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)

                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                End If

                ' The session id is the only argument; a missing SessionID item leaves it at its
                ' default value.
                data = client.GetClinicEducator(sessionID)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                data = GetClinicEducator()
            Else
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                data = GetClinicEducator()

            Else
                CloseApplication()
            End If
        End Try
        Return data
    End Function
    ''' <summary>
    ''' Saves the clinic educator entity using the same session copy, relogin and retry steps as the
    ''' other Save methods.
    ''' </summary>
    Public Function SaveClinicEducator(ByVal entity As ClinicEducatorDatasetEntity) As ClinicEducatorDatasetEntity Implements ISystemAdminClinicService.SaveClinicEducator
        Dim data As ClinicEducatorDatasetEntity = New ClinicEducatorDatasetEntity()
        Dim sessionID As System.Guid
        Dim reloginSessionID As System.Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem IsNot Nothing Then
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                        ' The session id is overwritten only when it differs, so an entity already
                        ' carrying the current session is left as it is.
                        If entity.SessionID.Equals(sessionID) = False Then
                            entity.SessionID = sessionID
                        End If
                    End If
                End If

                data = client.SaveClinicEducator(entity)

            End Using
        Catch ex As System.ServiceModel.FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) = True Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                ' The SessionID item is read after Authenticate so the retry below sends the
                ' session created by that login.
                If _workitem.Items.Contains("SessionID") Then
                    reloginSessionID = CType(_workitem.Items.Get("SessionID"), System.Guid)
                End If

                entity.SessionID = reloginSessionID
                ' A second expired-session fault on this retry runs the relogin handler again,
                ' recursively.
                data = SaveClinicEducator(entity)
            Else
                ReThrowException(ex)
            End If
        Catch ex As System.ServiceModel.FaultException
            ReThrowException(ex)
        Catch ex As System.Exception
            Dim userAction As MsgBoxResult = ReThrowException(ex)
            If userAction.Equals(Nothing) Then

            ElseIf userAction.Equals(MsgBoxResult.Retry) Then
                data = SaveClinicEducator(entity)

            Else
                CloseApplication()
            End If
        End Try
        ' Returns the service reply, or the empty ClinicEducatorDatasetEntity when no call
        ' assigned one.
        Return data
    End Function


#End Region

End Class
End Namespace
