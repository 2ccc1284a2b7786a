' Wraps calls to a SystemAdminClinicServicesServiceClient built from _endPoint, sending the
' session Guid that _workitem.Items holds under "SessionID". Every method follows one pattern:
' call the service inside a Using block, then handle failures in a fixed order. A typed fault
' whose message is "Session does not exist" sets "SetForLoginAgain" on the root work item, runs
' IAuthenticationService.Authenticate and calls the method again. Other faults go to
' ReThrowException. Any other exception also goes to ReThrowException, whose MsgBoxResult chooses
' between repeating the call on Retry and CloseApplication otherwise. The Boolean overloads add a
' suppressRelogin switch that skips the login step.
Option Strict On
Imports System.Xml.Serialization
Imports System.ServiceModel
Imports TALMEBEX.Services
Imports TALMEBEX.Services.Base
Imports TALMEBEX.Services.Base.BusinessObjects
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports TALMEBEX.Infrastructure.Interface
Imports TALMEBEX.Services.SystemAdministration
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.Infrastructure.Dispatcher
Namespace SystemAdminCSProxyService
    Partial Public Class SystemAdminClinicService
        Implements ISystemAdminClinicService, IDisposable


        Public Function GetFarmersMarketCount() As FarmerMarketCountDatasetEntity Implements ISystemAdminClinicService.GetFarmersMarketCount
            ' This default entity is what the method returns if neither the service call nor a
            ' repeat call assigns a new one.
            Dim entity As New FarmerMarketCountDatasetEntity

            ' If "SessionID" is absent from _workitem.Items, sessionid keeps the default Guid
            ' value, and that value is what the service receives.
            Dim sessionid As Guid
            Try
                ' The Using block sits inside the Try, so the client is disposed before any Catch
                ' runs; each repeat call below builds a new client from _endPoint.
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        ' DirectCast needs the stored item to be a boxed Guid; any other type
                        ' raises InvalidCastException, which lands in the general Exception
                        ' handler below.
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = ws.GetFarmersMarketCount(sessionid)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                ' Only a typed fault whose Message equals "Session does not exist", ignoring case
                ' under the current culture, counts as an expired session. It must be caught
                ' before the plain FaultException it derives from, because the first matching
                ' Catch wins.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' The flag goes into the root work item's Items, not _workitem.Items, with
                    ' True as the item and "SetForLoginAgain" as its id, and it is set before
                    ' Authenticate runs.
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    ' The repeat call on the next line reads "SessionID" from _workitem.Items
                    ' again, so it sends whatever value is stored there once Authenticate returns.
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' The repeat call runs the full handling again, so a second expired-session
                    ' fault logs in and recurses once more; nothing counts or limits these
                    ' repeats.
                    entity = GetFarmersMarketCount()

                Else
                    ' A typed fault with any other message is passed on unchanged, and the
                    ' MsgBoxResult that ReThrowException returns is ignored on this path.
                    ReThrowException(ex)
                End If
            Catch ex As FaultException

                ' An untyped fault also never triggers a login or a retry prompt here.
                ReThrowException(ex)
            Catch ex As Exception
                ' For non-fault exceptions, such as a CommunicationException or a TimeoutException
                ' from the client, the MsgBoxResult from ReThrowException decides what happens
                ' next.
                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)

                If Not msgBoxClicked.Equals(Nothing) Then
                    ' For example, Retry after a timeout starts a fresh call with a new client,
                    ' while any other button leads to CloseApplication.
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        entity = GetFarmersMarketCount()

                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            ' The returned entity is the service result, the result of a nested repeat call, or
            ' the default built at the top.
            Return entity
        End Function

        ''' <summary>
        ''' Follows the same call, login and retry pattern as GetFarmersMarketCount, with
        ''' ParticipantFarmerCountDataSetEntity as the result.
        ''' </summary>
        Public Function GetParticipantFarmerCount() As ParticipantFarmerCountDataSetEntity Implements ISystemAdminClinicService.GetParticipantFarmerCount
            Dim entity As New ParticipantFarmerCountDataSetEntity

            Dim sessionid As Guid
            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = ws.GetParticipantFarmerCount(sessionid)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                ' Matching depends on the exact fault text; a reworded server message would skip
                ' the login and go to ReThrowException instead.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' Recursion repeats the whole method, including reading the session id again
                    ' after Authenticate.
                    entity = GetParticipantFarmerCount()

                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException

                ReThrowException(ex)
            Catch ex As Exception
                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)

                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        ' Retry repeats the same parameterless call with no change of input.
                        entity = GetParticipantFarmerCount()

                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return entity
        End Function


        ''' <summary>
        ''' Follows the shared pattern; this parameterless overload always logs in again when the
        ''' session has expired.
        ''' </summary>
        Public Function GetUIOutputTemplates() As UIOutputTemplateDatasetEntity Implements ISystemAdminClinicService.GetUIOutputTemplates
            Dim entity As New UIOutputTemplateDatasetEntity
            Dim sessionid As Guid

            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = ws.GetUIOutputTemplates(sessionid)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' Repeat calls always go to the parameterless overload, so they keep the
                    ' re-login behaviour.
                    entity = GetUIOutputTemplates()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception

                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)
                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        entity = GetUIOutputTemplates()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return entity
        End Function

        ''' <summary>
        ''' Same call as the parameterless overload. suppressRelogin = True rethrows a
        ''' session-expired fault instead of logging in.
        ''' </summary>
        Public Function GetUIOutputTemplates(suppressRelogin As Boolean) As UIOutputTemplateDatasetEntity Implements ISystemAdminClinicService.GetUIOutputTemplates
            ' Same request as the parameterless overload: only the expired-session branch and the
            ' retry target differ.
            Dim entity As New UIOutputTemplateDatasetEntity
            Dim sessionid As Guid

            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = ws.GetUIOutputTemplates(sessionid)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                ' When suppressRelogin is False, this branch behaves exactly like the
                ' parameterless overload; when it is True, the flag and Authenticate are skipped.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' With suppressRelogin the fault is rethrown: no login and no fallback call.
                    If Not suppressRelogin Then
                        ' Reached only when suppressRelogin is False.
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    Else
                        ' Reached only when suppressRelogin is True; the root work item is left
                        ' without the login flag.
                        ReThrowException(ex)
                    End If
                    ' This fallback runs after whichever branch above completes, and it calls the
                    ' parameterless overload, so suppressRelogin is not passed on and a fresh
                    ' expired-session fault there does log in.
                    entity = GetUIOutputTemplates()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception

                ' Non-fault errors get the same Retry or CloseApplication choice as in the
                ' parameterless overload.
                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)
                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        ' The retry keeps suppressRelogin.
                        entity = GetUIOutputTemplates(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return entity
        End Function

        ''' <summary>
        ''' The vendor id goes to the service together with the session id and is passed to every
        ''' repeat call, so a retry asks for the same vendor.
        ''' </summary>
        Public Function GetVendorPeerGroup(vendId As Guid) As VendorPeerGroupDatasetEntity Implements ISystemAdminClinicService.GetVendorPeerGroup
            Dim entity As New VendorPeerGroupDatasetEntity
            Dim sessionid As Guid

            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Argument order is session id first, then vendId.
                    entity = ws.GetVendorPeerGroup(sessionid, vendId)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' The same vendId is reused after login, so only the session changes between
                    ' attempts.
                    entity = GetVendorPeerGroup(vendId)
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception

                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)
                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        ' Retry also keeps vendId, so the user repeats the exact same request.
                        entity = GetVendorPeerGroup(vendId)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return entity
        End Function

        ''' <summary>
        ''' Parameterless overload with the shared pattern; it always logs in again on an expired
        ''' session.
        ''' </summary>
        Public Function GetSignaturePadPrompts() As SignaturePadPromptReadonlyDatasetEntity Implements ISystemAdminClinicService.GetSignaturePadPrompts
            Dim entity As New SignaturePadPromptReadonlyDatasetEntity
            Dim sessionid As Guid

            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = ws.GetSignaturePadPrompts(sessionid)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' Recursion goes through this overload, so each attempt may log in again.
                    entity = GetSignaturePadPrompts()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception

                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)
                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        entity = GetSignaturePadPrompts()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return entity
        End Function

        ''' <summary>
        ''' Same call as the parameterless overload. suppressRelogin = True rethrows a
        ''' session-expired fault instead of logging in.
        ''' </summary>
        Public Function GetSignaturePadPrompts(suppressRelogin As Boolean) As SignaturePadPromptReadonlyDatasetEntity Implements ISystemAdminClinicService.GetSignaturePadPrompts
            ' Shares the request and the fault handling of GetUIOutputTemplates(Boolean), here for
            ' signature pad prompts.
            Dim entity As New SignaturePadPromptReadonlyDatasetEntity
            Dim sessionid As Guid

            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = ws.GetSignaturePadPrompts(sessionid)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                ' The suppressRelogin branch below follows the same rule as
                ' GetUIOutputTemplates(Boolean).
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' As in GetUIOutputTemplates(Boolean), suppressRelogin rethrows the fault.
                    If Not suppressRelogin Then
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    Else
                        ReThrowException(ex)
                    End If
                    ' The fallback drops the suppressRelogin argument and calls the parameterless
                    ' overload, which will log in on its own expired-session fault.
                    entity = GetSignaturePadPrompts()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception

                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)
                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        ' The retry keeps suppressRelogin.
                        entity = GetSignaturePadPrompts(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return entity
        End Function

        ''' <summary>
        ''' Fetches the editable card reader texts through the shared pattern; SaveCardReaderTexts
        ''' sends this entity type back.
        ''' </summary>
        Public Function GetCardREaderTexts() As CardReaderTextDatasetEntity Implements ISystemAdminClinicService.GetCardREaderTexts
            Dim entity As New CardReaderTextDatasetEntity
            Dim sessionid As Guid

            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = ws.GetCardReaderTexts(sessionid)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' Recursive refetch after login uses the session id stored by then.
                    entity = GetCardREaderTexts()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception

                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)
                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        entity = GetCardREaderTexts()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return entity
        End Function

        ''' <summary>
        ''' Unlike the read methods, the session id travels inside the entity rather than as a
        ''' separate argument, so the method writes it into the caller's object before sending.
        ''' </summary>
        Public Function SaveCardReaderTexts(entity As CardReaderTextDatasetEntity) As CardReaderTextDatasetEntity Implements ISystemAdminClinicService.SaveCardReaderTexts
            ' retEntity holds the service's answer and is kept apart from the entity argument,
            ' which the method only stamps with session ids.
            Dim retEntity As New CardReaderTextDatasetEntity
            Dim sessionid As Guid

            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' When _workitem is Nothing or holds no "SessionID", entity is sent with
                    ' whatever SessionID it already carries.
                    If Not _workitem Is Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                        ' The caller's entity is changed in place, so after the call the caller's
                        ' object carries the current session id.
                        If Not entity.SessionID.Equals(sessionid) Then entity.SessionID = sessionid
                    End If

                    ' The value returned to the caller is the entity the service sends back, not
                    ' the argument.
                    retEntity = ws.SaveCardReaderTexts(entity)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()

                    ' After Authenticate, the new session id is read from _workitem.Items before
                    ' the save is repeated.
                    Dim newSessionId As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        newSessionId = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    ' If "SessionID" is still absent, newSessionId keeps the default Guid value
                    ' and still overwrites entity.SessionID.
                    entity.SessionID = newSessionId
                    ' The nested save re-reads "SessionID" from _workitem.Items and stamps entity
                    ' again, so both steps write the same current value.
                    retEntity = SaveCardReaderTexts(entity)
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception

                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)
                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        ' Retry resubmits the same entity object, already stamped with the session
                        ' id from the failed attempt.
                        retEntity = SaveCardReaderTexts(entity)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return retEntity
        End Function

        ''' <summary>
        ''' Read-only counterpart of GetCardREaderTexts, using the shared call, login and retry
        ''' pattern.
        ''' </summary>
        Public Function GetCardREaderTextsReadOnly() As CardReaderTextReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetCardREaderTextsReadOnly
            Dim entity As New CardReaderTextReadOnlyDatasetEntity
            Dim sessionid As Guid

            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = ws.GetCardReaderTextsReadOnly(sessionid)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    ' Repeat calls use this parameterless overload, so the login path stays active
                    ' on every attempt.
                    entity = GetCardREaderTextsReadOnly()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception

                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)
                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        entity = GetCardREaderTextsReadOnly()
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            Return entity
        End Function

        ''' <summary>
        ''' Same call as the parameterless overload. suppressRelogin = True rethrows a
        ''' session-expired fault instead of logging in.
        ''' </summary>
        Public Function GetCardREaderTextsReadOnly(suppressRelogin As Boolean) As CardReaderTextReadOnlyDatasetEntity Implements ISystemAdminClinicService.GetCardREaderTextsReadOnly
            ' Same request as the parameterless overload; only expired-session handling and the
            ' retry target differ.
            Dim entity As New CardReaderTextReadOnlyDatasetEntity
            Dim sessionid As Guid

            Try
                Using ws As New SystemAdminClinicServicesServiceClient(_endPoint)
                    If _workitem.Items.Contains("SessionID") Then
                        sessionid = DirectCast(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    entity = ws.GetCardReaderTextsReadOnly(sessionid)

                End Using
            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
                ' With suppressRelogin False this branch matches the parameterless overload; with
                ' True it skips the login flag and Authenticate.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    ' suppressRelogin rethrows the fault; the fallback follows a re-login.
                    If Not suppressRelogin Then
                        ' Runs only when suppressRelogin is False.
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    Else
                        ' Runs only when suppressRelogin is True.
                        ReThrowException(ex)
                    End If
                    ' This fallback calls the parameterless overload, so any repeat from here no
                    ' longer carries suppressRelogin.
                    entity = GetCardREaderTextsReadOnly()
                Else
                    ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception

                ' Non-fault errors keep the same Retry or CloseApplication choice as the other
                ' methods.
                Dim msgBoxClicked As MsgBoxResult = ReThrowException(ex)
                If Not msgBoxClicked.Equals(Nothing) Then
                    If msgBoxClicked.Equals(MsgBoxResult.Retry) Then
                        ' The retry keeps suppressRelogin.
                        entity = GetCardREaderTextsReadOnly(suppressRelogin)
                    Else
                        CloseApplication()
                    End If
                End If
            End Try

            ' The result comes from the service, a nested call, or the default built at the top of
            ' the method.
            Return entity
        End Function


    End Class
End Namespace
