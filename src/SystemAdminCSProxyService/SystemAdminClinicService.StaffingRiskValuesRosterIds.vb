' Wraps calls to a remote clinic administration service so that each public method opens a fresh
' service client, adds the current session ID and returns the dataset the service sends back. The
' session ID is read from the SessionID item of the work item on every call and is never cached in
' this class. Every method handles errors the same way. A fault whose message is "Session does not
' exist" flags the root work item for a new login, runs the authentication service and then calls
' the method again. Other faults go to ReThrowException. Any other exception is retried if
' ReThrowException returns Retry; otherwise CloseApplication is called. The overloads that take
' suppressRelogin skip the login step on a session fault.
Option Strict On
Option Explicit On

Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.Services.Base.BusinessObjects
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports System.ServiceModel

Namespace SystemAdminCSProxyService
Partial Public Class SystemAdminClinicService
    Implements ISystemAdminClinicService, IDisposable

#Region "ClinicStaffing"

    ''' <summary>
    ''' Retrieves ClinicStaffing according to the Session ID.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetClinicStaffing() As ClinicStaffingProfileDatasetEntity Implements ISystemAdminClinicService.GetClinicStaffing
        ' Starts as an empty entity, so if CloseApplication returns instead of ending the process,
        ' the caller receives this empty dataset rather than Nothing.
        Dim clinicStaffingProfileDatasetEntity As New ClinicStaffingProfileDatasetEntity

        Dim sessionID As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                ' If no SessionID item is present, sessionID keeps its default Guid value and is
                ' still sent to the service.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' The client is created inside the Try, so leaving the Using block on a fault
                ' disposes it before any Catch runs. A retry therefore always builds a new client.
                clinicStaffingProfileDatasetEntity = client.GetClinicStaffingProfiles(sessionID)
            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            ' The session-expired case is recognized only by comparing the fault's message text,
            ' ignoring case. Any change to that wording on the service side sends the fault to
            ' ReThrowException instead.
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                ' Sets the "SetForLoginAgain" item on the root work item to True before
                ' authenticating, so components watching the root work item can tell this login
                ' was caused by an expired session.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                ' The True argument makes the service lookup required; the call then goes straight
                ' to Authenticate.
                Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                service.Authenticate()

                ' Calls this method again after authentication so it picks up the SessionID that
                ' is now in the work item. Each repeated session fault adds another level of
                ' recursion.
                clinicStaffingProfileDatasetEntity = GetClinicStaffing()
            Else
                ' Typed faults other than an expired session are passed on without a retry, and
                ' the result of ReThrowException is ignored here.
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ' Must stay after the typed FaultException(Of ...) catch. Catch clauses are matched in
            ' order, so placing this one first would take session faults away from the re-login
            ' path.
            ReThrowException(ex)
        Catch ex As Exception
            ' The value returned by ReThrowException decides the outcome. Retry repeats the whole
            ' call, and any other value closes the application.
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    clinicStaffingProfileDatasetEntity = GetClinicStaffing()

                Case Else
                    CloseApplication()

            End Select
        End Try
        ' Holds the service result, the result of a nested retry, or the empty entity created at
        ' the start.
        Return clinicStaffingProfileDatasetEntity
    End Function

    ''' <summary>
    ''' Saves the ClinicStaffing business entities to service.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveClinicStaffing(ByVal entity As ClinicStaffingProfileDatasetEntity) As ClinicStaffingProfileDatasetEntity Implements ISystemAdminClinicService.SaveClinicStaffing
        ' clinicStaffingDS is the value returned. sessionId is used only after re-authentication.
        ' tempSessionId holds the session read before the first attempt.
        Dim clinicStaffingDS As New ClinicStaffingProfileDatasetEntity
        Dim sessionId As Guid
        Dim tempSessionId As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                ' Unlike the Get methods, this one checks that _workitem exists first. Without a
                ' work item, the entity is sent with whatever SessionID it already carries.
                If Not _workitem Is Nothing Then
                    If _workitem.Items.Contains("SessionID") Then
                        tempSessionId = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                        ' The caller's entity is changed in place, so after the call its SessionID
                        ' matches the current session.
                        If Not entity.SessionID.Equals(tempSessionId) Then
                            entity.SessionID = tempSessionId
                        End If
                    End If
                End If
                ' The saved dataset from the service replaces the empty one, so the caller should
                ' use the returned entity and not the one it passed in.
                clinicStaffingDS = client.SaveClinicStaffingProfiles(entity)

            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                service.Authenticate()

                ' After authentication the new session is written into the entity before retrying.
                ' If the item is still missing, sessionId keeps its default value and that value
                ' overwrites the entity's SessionID.
                If _workitem.Items.Contains("SessionID") Then
                    sessionId = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If
                entity.SessionID = sessionId
                ' The retry passes the same entity object, so every nested attempt sees the
                ' SessionID assigned just above.
                clinicStaffingDS = SaveClinicStaffing(entity)
            Else
                ReThrowException(ex)
            End If

        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            ' Retry resubmits the same entity. Any SessionID set earlier in this call stays in
            ' place, and the nested call checks it again against the work item.
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    clinicStaffingDS = SaveClinicStaffing(entity)
                Case Else
                    CloseApplication()
            End Select
        End Try
        Return clinicStaffingDS
    End Function
#End Region

#Region "Blood Work Risk Values"

    ''' <summary>
    ''' Retrieves BloodWorkRiskValue according to the Session ID.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBloodWorkRiskValues() As BloodWorkRiskValueDataSetEntity Implements ISystemAdminClinicService.GetBloodWorkRiskValues
        ' Follows the same steps as GetClinicStaffing: read the session, call the service once,
        ' and handle faults the same way.
        Dim wsEntity As New BloodWorkRiskValueDataSetEntity

        Dim sessionID As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If

                wsEntity = client.GetBloodWorkRiskValues(sessionID)

            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                service.Authenticate()

                ' A re-login retry here goes through this parameterless overload, which always
                ' runs the login step on a session fault.
                wsEntity = GetBloodWorkRiskValues()
            Else
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    wsEntity = GetBloodWorkRiskValues()

                Case Else
                    CloseApplication()

            End Select
        End Try
        Return wsEntity
    End Function

    ''' <summary>
    ''' Retrieves BloodWorkRiskValue according to the Session ID.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBloodWorkRiskValues(ByVal suppressRelogin As Boolean) As BloodWorkRiskValueDataSetEntity Implements ISystemAdminClinicService.GetBloodWorkRiskValues
        ' Same as the parameterless overload until a session fault occurs, where suppressRelogin
        ' decides whether the login step runs.
        Dim wsEntity As New BloodWorkRiskValueDataSetEntity

        Dim sessionID As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                ' The session ID is read fresh on each call, including nested retries, so a login
                ' that just finished is picked up.
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If

                wsEntity = client.GetBloodWorkRiskValues(sessionID)

            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                ' With suppressRelogin the fault is rethrown: no sign-in and no retry.
                If Not suppressRelogin Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    service.Authenticate()
                Else
                    ReThrowException(ex)
                End If
                wsEntity = GetBloodWorkRiskValues()
            Else
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    ' The retry keeps suppressRelogin.
                    wsEntity = GetBloodWorkRiskValues(suppressRelogin)

                Case Else
                    CloseApplication()

            End Select
        End Try
        Return wsEntity
    End Function
#End Region

#Region "Signature Pad Read Only"

    ''' <summary>
    ''' Fetches signature pad text for a type code and a language code. Both strings are passed to
    ''' the service unchanged.
    ''' </summary>
    Public Function GetSignaturePadTextByCode(ByVal typeCode As String, ByVal languageCode As String) As SignaturePadDatasetEntity Implements ISystemAdminClinicService.GetSignaturePadTextByCode
        Dim sigReadOnlyDs As New SignaturePadDatasetEntity

        Dim sessionID As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' The session ID is always the first argument, followed by the caller's codes in
                ' the order they were received.
                sigReadOnlyDs = client.GetSignaturePadTextByCode(sessionID, typeCode, languageCode)
            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                service.Authenticate()

                sigReadOnlyDs = GetSignaturePadTextByCode(typeCode, languageCode)
            Else
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    ' Both retry paths pass the original typeCode and languageCode, so the
                    ' repeated request matches the first one.
                    sigReadOnlyDs = GetSignaturePadTextByCode(typeCode, languageCode)

                Case Else
                    CloseApplication()

            End Select
        End Try
        Return sigReadOnlyDs
    End Function


#End Region

#Region "Income Guidelines Read Only"

    ''' <summary>
    ''' Same pattern as GetBloodWorkRiskValues, applied to the read-only income guidelines dataset.
    ''' </summary>
    Public Function GetIncomeGuidelinesReadOnly() As IncomeGuidelinesReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetIncomeGuidelinesReadOnly
        Dim incomeGuidelinesReadOnlyDS As New IncomeGuidelinesReadOnlyDatasetEntity

        Dim sessionID As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' The dataset returned by the service replaces the empty entity created above.
                incomeGuidelinesReadOnlyDS = client.GetIncomeGuidelinesReadOnly(sessionID)
            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                service.Authenticate()

                incomeGuidelinesReadOnlyDS = GetIncomeGuidelinesReadOnly()
            Else
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    incomeGuidelinesReadOnlyDS = GetIncomeGuidelinesReadOnly()

                Case Else
                    CloseApplication()

            End Select
        End Try
        Return incomeGuidelinesReadOnlyDS
    End Function

    ''' <summary>
    ''' suppressRelogin is used only in the session-fault branch. The path for general exceptions is
    ''' the same as in the parameterless overload.
    ''' </summary>
    Public Function GetIncomeGuidelinesReadOnly(ByVal suppressRelogin As Boolean) As IncomeGuidelinesReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetIncomeGuidelinesReadOnly
        Dim incomeGuidelinesReadOnlyDS As New IncomeGuidelinesReadOnlyDatasetEntity

        Dim sessionID As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' Sends the same request as the parameterless overload. The two overloads differ
                ' only in how a session fault is handled.
                incomeGuidelinesReadOnlyDS = client.GetIncomeGuidelinesReadOnly(sessionID)
            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                ' Same pattern as GetBloodWorkRiskValues(suppressRelogin).
                If Not suppressRelogin Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    service.Authenticate()
                Else
                    ReThrowException(ex)
                End If
                incomeGuidelinesReadOnlyDS = GetIncomeGuidelinesReadOnly()
            Else
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    incomeGuidelinesReadOnlyDS = GetIncomeGuidelinesReadOnly(suppressRelogin)

                Case Else
                    CloseApplication()

            End Select
        End Try
        Return incomeGuidelinesReadOnlyDS
    End Function
#End Region


#Region "Dispose"

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue makes repeated Dispose calls harmless, because the body runs only the
        ' first time.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' The instance is marked disposed after the first call, whether disposing is True or
        ' False.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this instance, because Dispose has already
        ' run.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

#Region "Client ID Generator"

    ''' <summary>
    ''' Asks the service for an integer for the given idType, clinic ID (ClnID) and count, and
    ''' returns the service's answer unchanged.
    ''' </summary>
    Public Function GetClinicRosterIds(ByVal idType As String, ByVal ClnID As Guid, ByVal count As Integer) As Integer Implements ISystemAdminClinicService.GetClinicRosterIds
        ' Assigning Nothing to an Integer gives 0, so the method returns 0 if CloseApplication
        ' returns without a value having been received.
        Dim firstId As Integer = Nothing
        Dim sessionID As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' All four values go to the service in one request. No check is made here on count
                ' or ClnID.
                firstId = client.GetClinicRosterIds(sessionID, idType, ClnID, count)
            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                service.Authenticate()

                ' The repeated request uses the same idType, ClnID and count, so the value
                ' returned comes from that later request only.
                firstId = GetClinicRosterIds(idType, ClnID, count)
            Else
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    firstId = GetClinicRosterIds(idType, ClnID, count)

                Case Else
                    CloseApplication()

            End Select
        End Try
        ' The result is the value from the service, the result of a nested call, or 0.
        Return firstId
    End Function

#End Region

#Region "Farmer's Market Growing Season Read Only"
    ''' <summary>
    ''' Retrieves FMGrowingSeasonReadonly dataview.
    ''' </summary>
    ''' <returns></returns>
    Public Function GetFMGrowingSeasonReadonly() As FMGrowingSeasonReadonlyDatasetEntity Implements ISystemAdminClinicService.GetFMGrowingSeasonReadonly
        ' Same session-and-retry steps as the other read-only getters, applied to the farmer's
        ' market growing season dataset.
        Dim fmGrowingSeasonROEntity As New FMGrowingSeasonReadonlyDatasetEntity

        Dim sessionID As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If

                fmGrowingSeasonROEntity = client.GetFMGrowingSeasonReadonly(sessionID)

            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                service.Authenticate()

                ' The re-login retry uses the parameterless overload, so that retry runs the full
                ' login step again on another session fault.
                fmGrowingSeasonROEntity = GetFMGrowingSeasonReadonly()
            Else
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    fmGrowingSeasonROEntity = GetFMGrowingSeasonReadonly()

                Case Else
                    CloseApplication()

            End Select
        End Try
        Return fmGrowingSeasonROEntity
    End Function

    ''' <summary>
    ''' Retrieves FMGrowingSeasonReadonly dataview.
    ''' Method added which will pass a boolean to it in order to cut off an infinite loop
    ''' that is created when a Session gets timed out immediately after logging into Patient File
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFMGrowingSeasonReadonly(ByVal suppressRelogin As Boolean) As FMGrowingSeasonReadonlyDatasetEntity Implements ISystemAdminClinicService.GetFMGrowingSeasonReadonly
        ' Same request as the overload above. The flag changes only the session-fault branch and
        ' is passed on unchanged when the user chooses Retry.
        Dim fmGrowingSeasonROEntity As New FMGrowingSeasonReadonlyDatasetEntity

        Dim sessionID As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                If _workitem.Items.Contains("SessionID") Then
                    sessionID = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If

                ' The service call gets only the session ID; suppressRelogin is never sent to the
                ' service.
                fmGrowingSeasonROEntity = client.GetFMGrowingSeasonReadonly(sessionID)

            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                ' As in the other suppressRelogin overloads, the flag rethrows the fault.
                If Not suppressRelogin Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")

                    Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    service.Authenticate()
                Else
                    ReThrowException(ex)
                End If
                fmGrowingSeasonROEntity = GetFMGrowingSeasonReadonly()
            Else
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    fmGrowingSeasonROEntity = GetFMGrowingSeasonReadonly(suppressRelogin)

                Case Else
                    CloseApplication()

            End Select
        End Try
        Return fmGrowingSeasonROEntity
    End Function

#End Region

    ''' <summary>
    ''' Saves the Emergency Prep business entities to service.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveEmergencyPrep(ByVal entity As EmergencyPrepDataSetEntity) As EmergencyPrepDataSetEntity Implements ISystemAdminClinicService.SaveEmergencyPrep
        ' Same steps as SaveClinicStaffing: update the entity's SessionID from the work item, save
        ' it, and on an expired session log in again and save once more.
        Dim emergencyPrepDS As New EmergencyPrepDataSetEntity
        Dim sessionId As Guid
        Dim tempSessionId As Guid
        Try
            Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                ' When _workitem is Nothing, the entity is saved with the SessionID it already
                ' carries.
                If Not _workitem Is Nothing Then
                    If _workitem.Items.Contains("SessionID") Then
                        tempSessionId = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                        ' Writes only when the IDs differ. In both cases the entity ends up
                        ' holding the work item's current session.
                        If Not entity.SessionID.Equals(tempSessionId) Then
                            entity.SessionID = tempSessionId
                        End If
                    End If
                End If
                emergencyPrepDS = client.SaveEmergencyPrep(entity)
            End Using
        Catch ex As FaultException(Of TALMEBEXServiceException)
            If (ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase)) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                Dim service As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                service.Authenticate()

                If _workitem.Items.Contains("SessionID") Then
                    sessionId = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                End If
                ' Assigned even when the SessionID item is missing, so the entity then carries
                ' sessionId's default value into the retry.
                entity.SessionID = sessionId
                emergencyPrepDS = SaveEmergencyPrep(entity)
            Else
                ReThrowException(ex)
            End If
        Catch ex As FaultException
            ReThrowException(ex)
        Catch ex As Exception
            Select Case ReThrowException(ex)
                Case MsgBoxResult.Retry
                    ' The general-exception retry does not refresh the SessionID here. The nested
                    ' call compares it with the work item again before saving.
                    emergencyPrepDS = SaveEmergencyPrep(entity)
                Case Else
                    CloseApplication()
            End Select
        End Try
        ' Returns the dataset from the service or from a nested retry, or the empty entity created
        ' at the start if neither produced a value.
        Return emergencyPrepDS
    End Function

End Class
End Namespace
