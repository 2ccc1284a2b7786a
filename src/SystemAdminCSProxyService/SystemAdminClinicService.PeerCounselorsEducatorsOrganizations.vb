' Client-side methods that read and save clinic configuration data (BFPC documentation and setup,
' the BFPC list, clinic educators and organizations) through a
' SystemAdminClinicServicesServiceClient opened on _endPoint. Each method follows the same shape.
' It takes the session Guid stored under "SessionID" in _workitem.Items, sends it with one service
' call inside a Using block, and returns the reply, or a freshly constructed empty entity when no
' reply gets assigned. A TALMEBEXServiceException fault whose message is "Session does not exist"
' sets "SetForLoginAgain" on the root work item, runs the authentication service and calls the
' method again. The overloads taking suppressRelogin pass that fault to ReThrowException when the
' flag is True. Other faults go to ReThrowException, and any remaining exception goes there too,
' with its MsgBoxResult choosing between repeating the call on Retry and CloseApplication.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports System.ServiceModel
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace SystemAdminCSProxyService
    Partial Public Class SystemAdminClinicService
        Implements ISystemAdminClinicService, IDisposable

#Region "Instance fields"
#End Region 'Instance fields

        ''' <summary>
        ''' Used to retrieve Documentation related values
        ''' </summary>
        ''' <returns>Document Values</returns>
        ''' <remarks></remarks>
        Public Function GetBFPCDocumentation() As BFPCDocumentationDatasetEntity Implements ISystemAdminClinicService.GetBFPCDocumentation
            ' Starts as an empty entity so that a catch path which assigns nothing still returns
            ' an object rather than Nothing.
            Dim obj As New BFPCDocumentationDatasetEntity
            ' Left at its default value when the work item holds no "SessionID" item, and then
            ' sent to the service as is.
            Dim sessionId As Guid

            Try
                ' The client is disposed when the Using block exits, also when the call throws, so
                ' every repeat made from the catches below opens a new client.
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        ' CType unboxes the stored item, so a non-Guid value under "SessionID"
                        ' throws here and is handled by the general Exception catch.
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    obj = client.GetBFPCDocumentation(sessionId)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                ' Only this exact message, compared case-insensitively under the current culture,
                ' counts as an expired session; any other message of the same fault type goes to
                ' ReThrowException.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Timeout situation
                    'set the variable goes to login page and re-login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    ' The flag is added to RootWorkItem.Items before Authenticate runs, and the
                    ' True argument makes Services.Get insist that the service is registered; the
                    ' repeat that follows reads "SessionID" again from the work item.
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    'return the value from previous call
                    obj = GetBFPCDocumentation()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ' This catch must stay after the typed FaultException(Of TALMEBEXServiceException)
                ' catch, because VB tries catches in order and this broader type would otherwise
                ' take session faults first.
                ReThrowException(ex)
            Catch ex As Exception
                ' Here ReThrowException yields a MsgBoxResult, and that value decides between
                ' repeating the call and closing the application.
                Dim result As MsgBoxResult = ReThrowException(ex)
                ' A result equal to Nothing, the enum's zero value, skips both the repeat and
                ' CloseApplication, so obj stays the empty entity.
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry repeats the whole method: reading the session id, opening a new
                        ' client and calling the service again.
                        obj = GetBFPCDocumentation()
                    Else
                        ' Any other answer, such as Cancel or Abort, leads to CloseApplication
                        ' instead of a repeat.
                        CloseApplication()
                    End If
                End If
            End Try

            Return obj
        End Function

        ''' <summary>
        ''' Used to retrieve Documentation related values
        ''' </summary>
        ''' <returns>Document Values</returns>
        ''' <remarks></remarks>
        Public Function GetBFPCDocumentation(suppressRelogin As Boolean) As BFPCDocumentationDatasetEntity Implements ISystemAdminClinicService.GetBFPCDocumentation
            ' Same as GetBFPCDocumentation() except that a session fault can be rethrown instead of
            ' leading to a re-login.
            Dim obj As New BFPCDocumentationDatasetEntity
            ' Filled from the work item exactly as in the parameterless overload; only the
            ' session-fault branch and the Retry call differ.
            Dim sessionId As Guid

            Try
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    obj = client.GetBFPCDocumentation(sessionId)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                ' Same message test as the parameterless overload; suppressRelogin is consulted
                ' only after this match.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' With suppressRelogin True the fault is rethrown: no re-login and no repeat.
                    If suppressRelogin = False Then
                        'Timeout situation
                        'set the variable goes to login page and re-login
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        ' When re-login happens here, the repeat below calls the parameterless
                        ' overload rather than this one, so that repeat handles any further
                        ' session fault with its own re-login.
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    Else
                        ReThrowException(ex)
                    End If

                    'return the value from previous call
                    obj = GetBFPCDocumentation()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Unlike the session-fault repeat, Retry keeps the caller's
                        ' suppressRelogin value by calling this overload again.
                        obj = GetBFPCDocumentation(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return obj
        End Function

        ''' <summary>
        ''' Used to retrieve the BFPCs setup
        ''' </summary>
        ''' <remarks></remarks>
        Public Function GetBFPCSetup() As BFPCSetupDatasetEntity Implements ISystemAdminClinicService.GetBFPCSetup
            ' Returned unchanged when a catch path ends without a result, so callers get an empty
            ' setup entity rather than Nothing.
            Dim obj As New BFPCSetupDatasetEntity
            Dim sessionId As Guid

            Try
                ' A client is created for each call on _endPoint and nothing is cached across
                ' calls, so every repeat pays for a new client.
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The session id is the only argument; the service reply replaces the empty
                    ' entity built above.
                    obj = client.GetBFPCSetup(sessionId)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                ' A session fault on this read leads to re-login and a fresh GetBFPCSetup call,
                ' whose result becomes this call's return value.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Timeout situation
                    'set the variable goes to login page and re-login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    'return the value from previous call
                    obj = GetBFPCSetup()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ' Untyped service faults are passed on to ReThrowException without any session
                ' check or repeat.
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry makes a brand-new call; nothing from the failed attempt is reused
                        ' apart from the work item state.
                        obj = GetBFPCSetup()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return obj
        End Function

        ''' <summary>
        ''' Inserts/Updates a BFPC documentation information
        ''' </summary>
        ''' <param name="entity"> Object holding documentation information</param>
        ''' <returns>Object holding documentation information</returns>
        ''' <remarks></remarks>
        Public Function SaveBFPCDocumentation(entity As BFPCDocumentationDatasetEntity) As BFPCDocumentationDatasetEntity Implements ISystemAdminClinicService.SaveBFPCDocumentation
            ' Holds the service's reply; stays an empty entity if a catch path ends without
            ' assigning it.
            Dim response As New BFPCDocumentationDatasetEntity
            Dim sessionId As Guid

            Try
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' Unlike the read methods, this checks _workitem for Nothing first; with no
                    ' work item the entity is sent with the SessionID it already carries.
                    If _workitem IsNot Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                            ' The entity's SessionID is overwritten with the work item's id
                            ' whenever the two differ, so the save always carries the current
                            ' session when one is stored.
                            If Not entity.SessionID.Equals(sessionId) Then
                                entity.SessionID = sessionId
                            End If
                        End If
                    End If
                    ' The entity carries the session id itself, so the save call takes no separate
                    ' session argument.
                    response = client.SaveBFPCDocumentation(entity)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                ' A session fault during the save leads to re-login and a resubmission of the same
                ' entity.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'set the variable goes to login page and re-login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    ' Read again after Authenticate, so the repeat carries whatever id the work
                    ' item holds once the re-login has run.
                    Dim userSessionID As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        userSessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' This assignment happens whether or not the key was found, unlike the
                    ' conditional sync at the top; without the key the entity gets userSessionID's
                    ' default value.
                    entity.SessionID = userSessionID
                    ' The same entity object goes into the repeat, so the SessionID written just
                    ' above is what that call starts from.
                    response = SaveBFPCDocumentation(entity)
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry resubmits the same entity, including any SessionID change this
                        ' call already made to it.
                        response = SaveBFPCDocumentation(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            Return response
        End Function

        ''' <summary>
        ''' Inserts/Updates a BFPC Setup information
        ''' </summary>
        ''' <param name="entity"> Object holding BFPC Setup information</param>
        ''' <returns>Object holding documentation information</returns>
        ''' <remarks></remarks>
        Public Function SaveBFPCSetup(entity As BFPCSetupDatasetEntity) As BFPCSetupDatasetEntity Implements ISystemAdminClinicService.SaveBFPCSetup
            ' Returned unchanged if a catch path ends without a reply, giving callers an empty
            ' setup entity.
            Dim response As New BFPCSetupDatasetEntity
            Dim sessionId As Guid

            Try
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' With no work item, the sync step is skipped and the entity's own SessionID
                    ' is sent.
                    If _workitem IsNot Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                            ' Writing only when the ids differ leaves an entity that already
                            ' carries the current session unchanged.
                            If Not entity.SessionID.Equals(sessionId) Then
                                entity.SessionID = sessionId
                            End If
                        End If
                    End If
                    ' The setup entity carries its session inside itself, so no separate session
                    ' argument is passed.
                    response = client.SaveBFPCSetup(entity)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then

                    'set the variable goes to login page and re-login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    Dim userSessionID As Guid
                    ' After re-login the id is read again so the resubmitted setup carries the
                    ' current session.
                    If _workitem.Items.Contains("SessionID") Then
                        userSessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Set unconditionally, so without a "SessionID" item the entity gets the
                    ' default Guid value.
                    entity.SessionID = userSessionID
                    response = SaveBFPCSetup(entity)
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry sends the same entity object again, with the SessionID this call
                        ' may already have changed.
                        response = SaveBFPCSetup(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try
            Return response
        End Function
        ''' <summary>
        ''' THis method is used to get information for all the BFPCs
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetBFPCs() As BFPCReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetBFPCs
            ' Empty read-only list entity, kept as the result when no service reply is assigned.
            Dim obj As New BFPCReadOnlyDatasetEntity
            Dim sessionId As Guid

            Try
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The whole BFPC list comes back in one reply, keyed only by the session id.
                    obj = client.GetBFPCs(sessionId)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                ' On a session fault the list is fetched again after re-login, and that second
                ' result is returned.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Timeout situation
                    'set the variable goes to login page and re-login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    'return the value from previous call
                    obj = GetBFPCs()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry calls the parameterless overload again, which repeats the full
                        ' read.
                        obj = GetBFPCs()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return obj
        End Function
        ''' <summary>
        ''' THis method is used to get information for all the BFPCs
        ''' This overload of the GetBFPCS() is called to suppress re-login
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetBFPCs(suppressRelogin As Boolean) As BFPCReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetBFPCs
            ' Same as GetBFPCs() except that a session fault can be rethrown instead of leading to
            ' a re-login.
            Dim obj As New BFPCReadOnlyDatasetEntity
            ' Taken from the work item just as in GetBFPCs(); suppressRelogin only affects the
            ' session-fault branch.
            Dim sessionId As Guid

            Try
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    obj = client.GetBFPCs(sessionId)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' As in GetBFPCDocumentation(Boolean), suppressRelogin rethrows the fault.
                    If suppressRelogin = False Then
                        'Timeout situation
                        'set the variable goes to login page and re-login
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        ' After this re-login, the repeat below calls GetBFPCs() without the flag.
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    Else
                        ReThrowException(ex)
                    End If

                    'return the value from previous call
                    obj = GetBFPCs()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry passes suppressRelogin on, so the repeated call keeps the caller's
                        ' choice.
                        obj = GetBFPCs(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return obj
        End Function

        ''' <summary>
        ''' Fetches the clinic educator list with the session id as the only service argument, using
        ''' the same fault handling as GetBFPCs.
        ''' </summary>
        Public Function GetClinicEducators(userId As String) As ClinicEdudatorReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetClinicEducators
            Dim obj As New ClinicEdudatorReadOnlyDatasetEntity
            Dim sessionId As Guid

            Try
                ' A client is opened for this single call and disposed at End Using, whether or
                ' not the call succeeds.
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Only sessionId is sent; the reply replaces the empty entity constructed
                    ' above.
                    obj = client.GetClinicEducators(sessionId)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                ' Session faults match on the exact message text only; other
                ' TALMEBEXServiceException faults are rethrown.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Timeout situation
                    'set the variable goes to login page and re-login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    ' Re-login runs before the repeat below, so the repeat reads whatever
                    ' "SessionID" the work item holds afterwards.
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    'return the value from previous call
                    obj = GetClinicEducators(userId)
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry calls this overload again with the same userId.
                        obj = GetClinicEducators(userId)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return obj
        End Function
        ''' <summary>
        ''' Same as the one-argument overload except that a session fault can be rethrown instead
        ''' of leading to a re-login.
        ''' </summary>
        Public Function GetClinicEducators(userId As String, suppressRelogin As Boolean) As ClinicEdudatorReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetClinicEducators
            ' Default returned when neither the service call nor a repeat assigns a result.
            Dim obj As New ClinicEdudatorReadOnlyDatasetEntity
            Dim sessionId As Guid

            Try
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    obj = client.GetClinicEducators(sessionId)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' suppressRelogin rethrows the fault; otherwise the repeat follows a re-login.
                    If suppressRelogin = False Then
                        'Timeout situation
                        'set the variable goes to login page and re-login
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        ' After this re-login the repeat uses the one-argument overload, which has
                        ' no suppressRelogin flag.
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    Else
                        ReThrowException(ex)
                    End If

                    'return the value from previous call
                    obj = GetClinicEducators(userId)
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry forwards both arguments, so a repeated session fault is still
                        ' governed by suppressRelogin.
                        obj = GetClinicEducators(userId, suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return obj
        End Function


#Region "Org Data Objects"
        ''' <summary>
        ''' Reads the organization list for the current session; a session fault leads to re-login
        ''' and a repeat, and an unexpected exception lets the MsgBoxResult from ReThrowException
        ''' choose Retry or CloseApplication.
        ''' </summary>
        Public Function GetOrganizations() As OrganizationReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetOrganizations
            Dim obj As New OrganizationReadOnlyDatasetEntity
            Dim sessionId As Guid

            Try
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' The session id is the only argument sent; the reply becomes the return
                    ' value.
                    obj = client.GetOrganizations(sessionId)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                ' Only the "Session does not exist" message triggers re-login; every other typed
                ' fault is handed to ReThrowException.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'Timeout situation
                    'set the variable goes to login page and re-login
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    'return the value from previous call
                    obj = GetOrganizations()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry repeats the full read, including a new client and a fresh session
                        ' lookup.
                        obj = GetOrganizations()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            ' Either the service reply, a repeat's reply, or the empty entity built at the start.
            Return obj
        End Function

        ''' <summary>
        ''' Same as GetOrganizations() except that a session fault can be rethrown instead of
        ''' leading to a re-login.
        ''' </summary>
        Public Function GetOrganizations(suppressRelogin As Boolean) As OrganizationReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetOrganizations
            ' Starts empty so that a path ending without a reply still returns an organization
            ' entity.
            Dim obj As New OrganizationReadOnlyDatasetEntity
            Dim sessionId As Guid

            Try
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    obj = client.GetOrganizations(sessionId)
                End Using

            Catch ex As FaultException(Of TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' suppressRelogin rethrows the fault; otherwise the repeat follows a re-login.
                    If suppressRelogin = False Then
                        'Timeout situation
                        'set the variable goes to login page and re-login
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        ' After this re-login the repeat below calls GetOrganizations() without
                        ' the flag.
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    Else
                        ReThrowException(ex)
                    End If

                    'return the value from previous call
                    obj = GetOrganizations()

                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim result As MsgBoxResult = ReThrowException(ex)
                If Not result.Equals(Nothing) Then
                    If result.Equals(MsgBoxResult.Retry) Then
                        ' Retry keeps suppressRelogin by calling this overload again.
                        obj = GetOrganizations(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            ' Returns the reply from the service or from a repeat, or the empty entity if neither
            ' was assigned.
            Return obj
        End Function
#End Region

    End Class
End Namespace
