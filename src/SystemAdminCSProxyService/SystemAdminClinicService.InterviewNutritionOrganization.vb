' Client-side proxy calls that read and save interview starters, nutrition education topics and
' titles, program participation and organization data through
' SystemAdminClinicServicesServiceClient, using one client per attempt on _endPoint. Every call
' takes the session Guid from _workitem.Items under "SessionID". Get methods pass that Guid as an
' argument, and save methods stamp it onto the entity's SessionID. A TALMEBEXServiceException
' fault whose message is "Session does not exist" sets "SetForLoginAgain" on the root work item,
' runs the CompositeUI authentication service and repeats the operation by recursion. Other
' failures go to ReThrowException, whose MsgBoxResult chooses between another recursive attempt,
' CloseApplication or returning Nothing.
Imports Microsoft.Practices.CompositeUI
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports System.ServiceModel

Namespace SystemAdminCSProxyService
Partial Public Class SystemAdminClinicService
    Implements ISystemAdminClinicService
    Implements IDisposable


#Region "Proxy"

#Region "Interview Starters"
    ''' <summary>
    ''' Gets List of Interview Starters
    ''' </summary>
    ''' <returns>Interview Starters Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0 related to TA 43.</remarks>
    Public Function GetInterviewStarters(ByVal suppressRelogin As Boolean) As InterviewStartersDatasetEntity Implements ISystemAdminClinicService.GetInterviewStarters

        ' Stays Nothing unless the service call or a recursive retry assigns it, so a handled
        ' failure that leads to neither a retry nor an exit returns Nothing to the caller.
        Dim obj As InterviewStartersDatasetEntity = Nothing

        Try
            ' The client is built on _endPoint and disposed when the Using block ends, which
            ' happens before any Catch runs; each login or retry below therefore gets its own
            ' client through the recursive call.
            Using Client As New SystemAdminClinicServicesServiceClient(_endPoint)

                Dim sessionID As Guid

                ' _workitem must not be Nothing here because the read has no guard for it. If no
                ' SessionID item exists, sessionID keeps the default Guid value and that is what
                ' the service receives.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                obj = Client.GetInterviewStarters(sessionID)
            End Using
        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)


            ' Relogin depends on this exact fault message, compared ignoring case under the
            ' current culture. Any other TALMEBEXServiceException goes to ReThrowException with no
            ' retry.
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                ' With suppressRelogin the fault is rethrown: no login and no retry.
                If (suppressRelogin = False) Then
                    ' True is stored under the id "SetForLoginAgain" in the root work item's
                    ' Items, not in _workitem.Items where SessionID is read.
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    ' Passing True to Get makes the service required, so a missing
                    ' IAuthenticationService raises an exception instead of returning Nothing.
                    ' Authenticate completes before the retry line runs.
                    _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Else
                    ReThrowException(TalmebexEx)
                End If
               

                ' Each retry after a login is a recursive call. If the service keeps reporting a
                ' missing session, login and call repeat with no upper bound.
                obj = GetInterviewStarters()

            Else
                ' Equals compares whole strings, so a message such as "Session does not exist."
                ' with a trailing period also ends here rather than triggering a login.
                ReThrowException(TalmebexEx)
            End If

        Catch Ex As FaultException
            ' Reached by faults other than FaultException(Of TALMEBEXServiceException). The typed
            ' Catch must stay above this one, because the first matching Catch wins and this
            ' general one would otherwise take those faults too.
            ReThrowException(Ex)

        Catch ex As Exception
            ' The returned MsgBoxResult drives what follows: Retry repeats the call with the same
            ' suppressRelogin value, any other non-default result closes the application, and the
            ' default value leaves obj as Nothing.
            Dim ret As MsgBoxResult = ReThrowException(ex)
            ' Nothing here means the default value of MsgBoxResult, so this test skips both
            ' branches when ReThrowException returns that default.
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    obj = GetInterviewStarters(suppressRelogin)
                Else
                    ' Reached for any non-default result other than Retry, such as Cancel or
                    ' Abort. obj is still Nothing at this point.
                    CloseApplication()
                End If
            End If
        End Try

        ' A value comes back only from a successful call in this frame or from a recursive retry;
        ' each retry level hands its result up through this line.
        Return obj

    End Function

    ''' <summary>
    ''' Saves Interview Starters
    ''' </summary>
    ''' <param name="entity">Interview Starters Dataset Entity</param>
    ''' <returns>Saved Interview Starters Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0 related to TA 43.</remarks>
    Public Function SaveInterviewStarters(ByVal entity As InterviewStartersDatasetEntity) As InterviewStartersDatasetEntity Implements ISystemAdminClinicService.SaveInterviewStarters

        ' Same return rule as the get methods: Nothing comes back when a handled exception leads
        ' to neither a retry nor an exit.
        Dim obj As InterviewStartersDatasetEntity = Nothing

        Try
            Using Client As New SystemAdminClinicServicesServiceClient(_endPoint)

                Dim sessionID As Guid
                ' Unlike the get methods, this read tests _workitem for Nothing. When _workitem is
                ' Nothing or holds no SessionID, entity.SessionID is sent exactly as the caller
                ' set it.
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)

                    ' The entity is changed in place, so the caller's object keeps the Guid
                    ' written here even if the save then fails.
                    If entity.SessionID.Equals(sessionID) = False Then
                        entity.SessionID = sessionID
                    End If
                End If

                ' obj receives the entity the service sends back.
                obj = Client.SaveInterviewStarters(entity)
            End Using

        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            ' There is no suppressRelogin parameter here, so an expired session always leads to a
            ' login and then a retry.
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()

                ' The recursive call re-reads SessionID itself whenever the item exists. This step
                ' matters when the item is missing after Authenticate: entity.SessionID is then
                ' reset to the default Guid instead of keeping the rejected one.
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then
                    sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                entity.SessionID = sessionId
                ' Each expired-session fault adds one level of recursion, and every level carries
                ' the same entity instance that the caller passed in.
                obj = SaveInterviewStarters(entity)
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            ' On Retry the same entity is sent again, already stamped with the session read in the
            ' failed attempt.
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    obj = SaveInterviewStarters(entity)
                Else
                    CloseApplication()
                End If
            End If
        End Try

        Return obj

    End Function

#End Region

#Region "Nutrition Education Topics"
    ''' <summary>
    ''' Gets List of Nutrition Education Topics
    ''' </summary>
    ''' <returns>Nutrition Education Topics Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0</remarks>
    Public Function GetNutritionEducationTopics() As NutritionEdTopicsDatasetEntity Implements ISystemAdminClinicService.GetNutritionEducationTopics

        ' Nothing is returned when the failure path neither retries nor closes the application.
        Dim obj As NutritionEdTopicsDatasetEntity = Nothing
        Try
            ' cxtClient plays the same role as Client in the other methods: it is created for one
            ' attempt and disposed before any handler runs.
            Using cxtClient As New SystemAdminClinicServicesServiceClient(_endPoint)

                Dim sessionID As Guid
                ' This read requires a non-Nothing _workitem. A missing SessionID item leaves the
                ' Guid at its default.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                obj = cxtClient.GetNutritionEducationTopics(sessionID)
            End Using

        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            ' This matches "session does not exist" in any letter case under the current culture,
            ' but not a message with extra text around it.
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()

                ' This read offers no suppressRelogin choice, so every expired-session fault leads
                ' to a login and another attempt.
                obj = GetNutritionEducationTopics()
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    ' A Retry result calls this method again with a new client and a fresh
                    ' SessionID read.
                    obj = GetNutritionEducationTopics()
                Else
                    ' CloseApplication runs for any non-default result other than Retry.
                    CloseApplication()
                End If
            End If
        End Try

        Return obj

    End Function

    ''' <summary>
    ''' Saves the Nutrition Education Topics
    ''' </summary>
    ''' <param name="entity">Nutrition Education Topics Dataset Entity</param>
    ''' <returns>Saved Nutrition Education Topics Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0</remarks>
    Public Function SaveNutritionEducationTopics(ByVal entity As NutritionEdTopicsDatasetEntity) As NutritionEdTopicsDatasetEntity Implements ISystemAdminClinicService.SaveNutritionEducationTopics

        Dim obj As NutritionEdTopicsDatasetEntity = Nothing

        Try
            Using cxtClient As New SystemAdminClinicServicesServiceClient(_endPoint)
                Dim sessionID As Guid

                ' When SessionID is present it overrides entity.SessionID. The comparison only
                ' skips writing a value that is already equal.
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)

                    If entity.SessionID.Equals(sessionID) = False Then
                        entity.SessionID = sessionID
                    End If
                End If


                obj = cxtClient.SaveNutritionEducationTopics(entity)
            End Using

        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            ' The save path does not check suppressRelogin, so an expired session always triggers
            ' authentication here.
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()

                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then
                    sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                ' This assignment is not conditional. If Authenticate leaves no SessionID item,
                ' entity.SessionID becomes the default Guid rather than keeping its previous
                ' value.
                entity.SessionID = sessionId

                ' The retry sends the same entity instance again, now carrying the session that
                ' was just re-read.
                obj = SaveNutritionEducationTopics(entity)
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    ' Retry resends the entity exactly as it stands after the failed attempt,
                    ' including any SessionID written earlier in this call.
                    obj = SaveNutritionEducationTopics(entity)
                Else
                    CloseApplication()
                End If
            End If
        End Try

        Return obj

    End Function
#End Region

#Region "Nutrition Education Titles"

    ''' <summary>
    ''' Gets the List of Nutrition Education Titles entity from the web service
    ''' </summary>   
    ''' <returns>Nutrition Education Titles Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0, related to TA 43.</remarks>
    Public Function GetNutritionEducationTitles() As NutritionEducationTitlesDatasetEntity Implements ISystemAdminClinicService.GetNutritionEducationTitles
        ' Stays Nothing if every handler path ends without a successful call.
        Dim obj As NutritionEducationTitlesDatasetEntity = Nothing
        Try
            Using Client As New SystemAdminClinicServicesServiceClient(_endPoint)

                Dim sessionID As Guid
                ' As in the other reads, _workitem must not be Nothing here, and a missing
                ' SessionID leaves the default Guid.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                obj = Client.GetNutritionEducationTitles(sessionID)
            End Using

        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            ' Only this exact message, ignoring case, leads to a login. Any other
            ' TALMEBEXServiceException is passed to ReThrowException without a retry.
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()

                ' The recursive call reads SessionID again, so it picks up whatever value
                ' authentication left in _workitem.Items.
                obj = GetNutritionEducationTitles()
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    ' The retry takes the same path as the first attempt, including a new client
                    ' and a new SessionID read.
                    obj = GetNutritionEducationTitles()
                Else
                    CloseApplication()
                End If
            End If


        End Try

        Return obj

    End Function

    ''' <summary>
    ''' Saves the Nutrition Education Titles edited in admin screen.
    ''' </summary>
    ''' <param name="entity">Nutrition Education Titles Dataset Entity</param>
    ''' <returns>Saved Nutrition Education Titles Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0, related to TA 43.</remarks>
    Public Function SaveNutritionEducationTitles(ByVal entity As NutritionEducationTitlesDatasetEntity) As NutritionEducationTitlesDatasetEntity Implements ISystemAdminClinicService.SaveNutritionEducationTitles

        ' Holds the service's returned entity, or Nothing after a handled failure that does not
        ' retry.
        Dim obj As NutritionEducationTitlesDatasetEntity = Nothing

        Try
            Using Client As New SystemAdminClinicServicesServiceClient(_endPoint)

                Dim sessionID As Guid

                ' The _workitem guard here lets the save proceed with the caller's SessionID when
                ' no work item is available.
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)

                    If entity.SessionID.Equals(sessionID) = False Then
                        entity.SessionID = sessionID
                    End If
                End If

                obj = Client.SaveNutritionEducationTitles(entity)
            End Using
        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()

                ' SessionID is read again after Authenticate so that the retry below carries the
                ' post-login value.
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then
                    sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                ' This write is not guarded, so a missing item resets entity.SessionID to the
                ' default Guid.
                entity.SessionID = sessionId

                obj = SaveNutritionEducationTitles(entity)
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    ' On Retry the same entity goes back through the full save path, including the
                    ' SessionID stamping above.
                    obj = SaveNutritionEducationTitles(entity)
                Else
                    CloseApplication()
                End If
            End If

        End Try

        Return obj

    End Function

#End Region

#Region "Program Participation"

    ''' <summary>
    ''' Gets List of Program Participation when called with no parameters, with parameter suppress relogin.
    ''' </summary>
    ''' <returns>Program Participation Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0, related to TA 43.</remarks>
    Public Function GetProgramParticipation() As ProgramParticipationDatasetEntity Implements ISystemAdminClinicService.GetProgramParticipation
        ' This overload has no suppressRelogin test. The Boolean overload also calls it after its
        ' own login.
        Dim obj As ProgramParticipationDatasetEntity = Nothing
        Try
            Using Client As New SystemAdminClinicServicesServiceClient(_endPoint)

                Dim sessionID As Guid
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                obj = Client.GetProgramParticipation(sessionID)
            End Using

        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()

                ' The retry goes back into this same parameterless overload, so any later
                ' expired-session fault logs in again.
                obj = GetProgramParticipation()
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    ' Retry re-enters the parameterless overload, which reads SessionID again.
                    obj = GetProgramParticipation()
                Else
                    CloseApplication()
                End If
            End If


        End Try

        Return obj

    End Function


    ''' <summary>
    ''' It differs from the parameterless overload only in the suppressRelogin check: with it set, an
    ''' expired session is rethrown instead of leading to a login.
    ''' </summary>
    Public Function GetProgramParticipation(ByVal suppressRelogin As Boolean) As ProgramParticipationDatasetEntity Implements ISystemAdminClinicService.GetProgramParticipation

        ' Nothing is returned when the caller asked for suppression and the failure path ends
        ' without a retry result.
        Dim obj As ProgramParticipationDatasetEntity = Nothing
        Try
            Using Client As New SystemAdminClinicServicesServiceClient(_endPoint)

                Dim sessionID As Guid
                ' This overload has the same precondition as the other reads: _workitem must be
                ' set, and a missing SessionID item leaves the default Guid.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                obj = Client.GetProgramParticipation(sessionID)
            End Using

        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                ' With suppressRelogin True the fault is rethrown, so neither a login nor the
                ' retry below takes place.
                If (suppressRelogin = False) Then

                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Else
                    ReThrowException(TalmebexEx)
                End If


                ' This retry runs only after the login above.
                obj = GetProgramParticipation()
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    ' Retry keeps the caller's suppressRelogin value. The expired-session retry
                    ' above instead goes through the parameterless overload, which always logs in
                    ' again on the next such fault.
                    obj = GetProgramParticipation(suppressRelogin)
                Else
                    CloseApplication()
                End If
            End If

        End Try

        Return obj

    End Function

    ''' <summary>
    ''' Saves Program Participation
    ''' </summary>
    ''' <param name="entity">Program Participation Dataset Entity</param>
    ''' <returns>Saved Program Participation Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0, related to TA 43.</remarks>
    Public Function SaveProgramParticipation(ByVal entity As ProgramParticipationDatasetEntity) As ProgramParticipationDatasetEntity Implements ISystemAdminClinicService.SaveProgramParticipation
        ' Holds the saved entity returned by the service, or Nothing after a handled failure.
        Dim obj As ProgramParticipationDatasetEntity = Nothing

        Try
            Using Client As New SystemAdminClinicServicesServiceClient(_endPoint)
                Dim sessionID As Guid

                ' Both conditions are needed: the Nothing test protects against a missing work
                ' item, and Contains protects the cast from a missing SessionID item.
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)

                    If entity.SessionID.Equals(sessionID) = False Then
                        entity.SessionID = sessionID
                    End If
                End If


                ' The entity is sent with whichever session Guid it holds after the stamping step.
                obj = Client.SaveProgramParticipation(entity)
            End Using
        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()

                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then
                    sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                ' The retry therefore always carries the SessionID read after authentication, or
                ' the default Guid if none was stored.
                entity.SessionID = sessionId

                obj = SaveProgramParticipation(entity)
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    ' Retry resends the same entity instance, so any SessionID already written
                    ' onto it stays in place.
                    obj = SaveProgramParticipation(entity)
                Else
                    CloseApplication()
                End If
            End If

        End Try

        Return obj

    End Function

#End Region

#Region "Organization"

    ''' <summary>
    ''' Gets organization
    ''' </summary>
    ''' <returns>Organization Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0, related to TA 43.</remarks>
    Public Function GetOrganization() As OrganizationDatasetEntity Implements ISystemAdminClinicService.GetOrganization
        ' Nothing is returned if the handler path neither retries nor exits.
        Dim obj As OrganizationDatasetEntity = Nothing
        Try
            Using Client As New SystemAdminClinicServicesServiceClient(_endPoint)

                Dim sessionID As Guid
                ' _workitem is dereferenced here without a Nothing test. A missing SessionID item
                ' makes the service receive the default Guid.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                End If

                obj = Client.GetOrganization(sessionID)
            End Using

        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            ' Example: a fault message of "SESSION DOES NOT EXIST" leads to the login path,
            ' because the comparison ignores case.
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()

                ' After login this recursive call repeats the whole method, including the
                ' SessionID read.
                obj = GetOrganization()
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    ' A Retry result repeats the fetch with no limit on how many times the user
                    ' may choose it.
                    obj = GetOrganization()
                Else
                    CloseApplication()
                End If
            End If


        End Try

        Return obj


    End Function

    ''' <summary>
    ''' Saves the organization
    ''' </summary>
    ''' <returns>Saved Organization Dataset Entity</returns>
    ''' <remarks>Introduced in version 1.0.0.0, related to TA 43.</remarks>
    Public Function SaveOrganization(ByVal entity As OrganizationDatasetEntity) As OrganizationDatasetEntity Implements ISystemAdminClinicService.SaveOrganization
        ' Holds the organization entity returned by the service, or Nothing after a handled
        ' failure.
        Dim obj As OrganizationDatasetEntity = Nothing
        Try
            Using Client As New SystemAdminClinicServicesServiceClient(_endPoint)

                Dim sessionID As Guid
                ' If the work item or its SessionID item is missing, the entity keeps the
                ' SessionID the caller gave it.
                If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                    sessionID = CType(_workitem.Items.Get("SessionID"), Guid)

                    If entity.SessionID.Equals(sessionID) = False Then
                        entity.SessionID = sessionID
                    End If
                End If

                ' The service receives the caller's entity object after any in-place SessionID
                ' change.
                obj = Client.SaveOrganization(entity)
            End Using

        Catch TalmebexEx As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If TalmebexEx.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()

                ' Re-reading here means the retry carries the session set by Authenticate, or the
                ' default Guid if no item is stored.
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then
                    sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                End If
                entity.SessionID = sessionId

                ' Each expired-session fault adds one level of recursion, and the result of the
                ' deepest successful save flows back to the caller.
                obj = SaveOrganization(entity)
            Else
                ReThrowException(TalmebexEx)
            End If
        Catch Ex As FaultException
            ReThrowException(Ex)
        Catch ex As Exception
            Dim ret As MsgBoxResult = ReThrowException(ex)
            If Not ret.Equals(Nothing) Then
                If ret.Equals(MsgBoxResult.Retry) Then
                    ' Retry resends the same entity instance, already stamped during the failed
                    ' attempt.
                    obj = SaveOrganization(entity)
                Else
                    CloseApplication()
                End If
            End If

        End Try

        ' The value returned is either this frame's service result or the one passed up from a
        ' recursive retry.
        Return obj

    End Function

#End Region

#End Region

#Region "Methods"

#End Region

End Class
End Namespace
