' Sends a merge entity to the clinic service and returns the entity the service sends back,
' stamping it with the work item's session ID first. If the service reports an expired session,
' the method flags a fresh login, runs authentication, takes the new session ID and calls itself
' again. Other exceptions go to ReThrowException, whose Retry result repeats the call.
Option Explicit On 
Imports System.ServiceModel
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services

Imports TALMEBEX.Services.SystemAdministration.BusinessObjects

Namespace SystemAdminCSProxyService

    Partial Public Class SystemAdminClinicService

#Region " Private Fields "

#End Region

        Public Function MergeBenefitFamilyData(ByVal entity As MergeUtilityEntity) As MergeUtilityEntity Implements ISystemAdminClinicService.MergeBenefitFamilyData
            ' Returned unchanged when no branch assigns a service result.
            Dim mergeentity As New MergeUtilityEntity
            Try
                Using client As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' When a SessionID is stored in the work item, it replaces the entity's own
                    ' ID; otherwise the caller's ID is sent as is.
                    If Not _workitem Is Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                            If Not entity.SessionID.Equals(sessionId) Then
                                entity.SessionID = sessionId
                            End If
                        End If
                    End If
                    mergeentity = client.MergebBenefitFamilyData(entity)
                End Using
            Catch ex As FaultException(Of Services.Base.BusinessObjects.TALMEBEXServiceException)
                ' Only this exact message, compared ignoring case, triggers re-login; other typed
                ' faults go to ReThrowException.
                If ex.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                    'add the login again to root workitem.items and start the authentication.
                    'this value will be checked in the authentication service to see if it is login again?
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    'start the authentication process.
                    _workitem.Services.Get(Of IAuthenticationService)(True).Authenticate()
                    'get the sessionID
                    Dim sessionId As Guid
                    If _workitem.Items.Contains("SessionID") Then
                        sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = sessionId
                    ' Each further expired-session fault repeats the login and the call, with no
                    ' retry count.
                    mergeentity = MergeBenefitFamilyData(entity)
                Else : ReThrowException(ex)
                End If
            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim dres As MsgBoxResult = ReThrowException(ex)
                If Not dres.Equals(Nothing) Then
                    If dres.Equals(MsgBoxResult.Retry) Then
                        ' Retry restarts the whole method, including the session check.
                        mergeentity = MergeBenefitFamilyData(entity)
                    Else
                        ' Any non-Retry result other than Nothing ends the application.
                        CloseApplication()
                    End If
                End If

            End Try
            Return mergeentity
        End Function

    End Class
End Namespace
