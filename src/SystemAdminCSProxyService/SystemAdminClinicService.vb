#Region " Imports "

Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports TALMEBEX.Infrastructure.Interface.Common
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports System.ServiceModel
Imports System.Windows.Forms
#End Region

'This is a proxy client in the client layer.
'Used to talk to the SystemAdminClinicServicesService which exposes the server WCF service.
Namespace SystemAdminCSProxyService
    Partial Public Class SystemAdminClinicService
        Implements ISystemAdminClinicService
        Implements IDisposable
#Region " Declarations "

        'Private variables declared below

        ' Enables the Composite UI Application Block to place a 
        ' reference to the work item in which this service is running
        Private _workitem As WorkItem

        Private _isConnected As Boolean = True
        ''' <summary>
        ''' Default endpoint configuration name, used until the Workitem setter picks the server or
        ''' the local endpoint.
        ''' </summary>
        Private _endPoint As String = "SystemAdminClinicServicesServiceEndPoint"
        Private disposedValue As Boolean = False
#End Region

#Region " Properties "

        ''' <summary>
        ''' Enables the Composite UI Application Block to place a 
        ''' reference to the work item in which this service is running.
        ''' </summary>
        <ServiceDependency()> _
        Public WriteOnly Property Workitem() As WorkItem
            Set(ByVal value As WorkItem)
                _workitem = value
                ' The endpoint is chosen once, when the work item is injected. The "Connected"
                ' item must hold a Boolean. Every later client is built from the chosen endpoint
                ' configuration name.
                _isConnected = DirectCast(_workitem.Items.Get("Connected"), Boolean)
                If _isConnected Then
                    _endPoint = "SystemAdminClinicServicesServiceEndPoint"
                Else
                    _endPoint = "SystemAdminClinicServicesServiceLocalEndPoint"
                End If
            End Set
        End Property

#End Region


#Region " Exception Management "

        ''' <summary>
        ''' Rethrows an exception as a raw exception
        ''' </summary>
        ''' <param name="ex">The raw exception</param>
        ''' <remarks></remarks>
        Private Function ReThrowException(ByVal ex As Exception) As MsgBoxResult
            ' The Return below is reached only for a CommunicationException with a work item. Any
            ' other exception leaves through a Throw.
            Dim actionByUser As MsgBoxResult = Nothing

            If TypeOf ex Is CommunicationException Then

                If _workitem IsNot Nothing Then
                    Dim reason As String = GetCommunicationExceptionReason(DirectCast(ex, CommunicationException))

                    ' MessageBox.Show returns a DialogResult. Its Retry and Cancel have the same
                    ' numbers as MsgBoxResult.Retry and MsgBoxResult.Cancel (4 and 2), so callers
                    ' can compare the stored value with MsgBoxResult.Retry.
                    actionByUser = MessageBox.Show( _
                    String.Format("The workstation or application cannot communicate with the server." + ControlChars.NewLine + _
                    "When the connectivity problem has been resolved, press Retry;" + ControlChars.NewLine + _
                    "otherwise, press Cancel to close the application." + ControlChars.NewLine + ControlChars.NewLine + _
                    "Reason: {0}", reason), _
                                 "Connectivity Problem", _
                                  MessageBoxButtons.RetryCancel, _
                                  MessageBoxIcon.Question)
                Else
                    ' With no work item, no dialog is shown and the exception is passed on, so the
                    ' caller neither repeats the call nor closes the application.
                    Throw New Exception(ex.Message, ex.InnerException)
                End If
            Else
                ' Only the message and the inner exception are carried over. The original
                ' exception object and its type are not kept.
                Throw New Exception(ex.Message, ex.InnerException)
            End If
            Return actionByUser
        End Function
        ''' <summary>
        ''' Rethrows an exception containing a proxy implementation of the server side FaultException so that client side exception handling policies 
        ''' can execute.  This prevents client code that is not the exception handling layer from having a direct dependency on the WCF namespaces, 
        ''' seamlessly translating the TALMEBEXServiceException into the appropriate exception for the different layers of the application.
        ''' </summary>
        ''' <param name="ex">The FaultException to rethrow</param>
        ''' <remarks></remarks>
        Private Sub ReThrowException(ByVal ex As FaultException)
            ' Only the message and the inner exception are carried over. The fault object itself
            ' is not attached.
            Throw New Exception(ex.Message, ex.InnerException)
        End Sub

        ''' <summary>
        ''' Rethrows an exception containing a proxy implementation of the server side FaultException so that client side exception handling policies 
        ''' can execute.  This prevents client code that is not the exception handling layer from having a direct dependency on the WCF namespaces, 
        ''' seamlessly translating the TALMEBEXServiceException into the appropriate exception for the different layers of the application.
        ''' </summary>
        ''' <param name="ex">The FaultException to rethrow</param>
        ''' <remarks></remarks>
        Private Sub ReThrowException(ByVal ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException))
            ' With no detail, only the fault message is passed on.
            If ex.Detail IsNot Nothing Then
                ' The text is the fault message, then the detail message, then each detail entry,
                ' one per line, cut to the first 2000 characters. For example, a 1,900-character
                ' fault message plus a 300-character detail message gives 2,202 characters with
                ' the two-character line break, and only the first 2,000 are kept.
                Dim message As String = ex.Message + ControlChars.NewLine + ex.Detail.Message
                For Each pex As String In ex.Detail.Exceptions
                    message = message + ControlChars.NewLine + pex
                Next
                If (message.Length > 2000) Then
                    message = message.Substring(0, 2000)
                End If
                Dim proxyException As New Exception(message, ex.InnerException)
                ' ErrorID is attached only when the detail carries a non-zero id. A zero id leaves
                ' Data without the key.
                If proxyException.Data IsNot Nothing AndAlso ex.Detail.ErrorId <> 0 Then
                    ' Add throws when the key already exists, so an existing entry is overwritten
                    ' instead.
                    If proxyException.Data.Contains("ErrorID") Then
                        proxyException.Data("ErrorID") = ex.Detail.ErrorId
                    Else
                        proxyException.Data.Add("ErrorID", ex.Detail.ErrorId)
                    End If
                End If
                ' This is thrown from inside the caller's catch block and replaces the fault for
                ' the caller. Its inner exception is the fault's inner exception, not the fault
                ' itself.
                Throw proxyException
            Else
                Throw New Exception(ex.Message, ex.InnerException)
            End If
        End Sub

        ''' <summary>
        ''' Turns a communication exception into the reason text shown in the connectivity dialog.
        ''' </summary>
        Private Function GetCommunicationExceptionReason(ByVal ex As CommunicationException) As String
            Dim reason As String = String.Empty
            ' Select Case True runs the first case whose TypeOf test holds. Order therefore
            ' matters only if one listed type derives from another listed type. Types not listed
            ' fall back to the exception's own message.
            Select Case (True)
                Case TypeOf ex Is ActionNotSupportedException
                    reason = "The action related to the operation invoked does not match any action of operations in the server."
                Case TypeOf ex Is AddressAccessDeniedException
                    reason = "Access to the address is denied."
                Case TypeOf ex Is AddressAlreadyInUseException
                    reason = "Address is unavailable because it is already in use."
                Case TypeOf ex Is ChannelTerminatedException
                    reason = "Channel is terminated due to server closing the associated connection."
                Case TypeOf ex Is CommunicationObjectAbortedException
                    reason = "The call to a communication object has aborted."
                Case TypeOf ex Is CommunicationObjectFaultedException
                    reason = "The call to a communication object has faulted."
                Case TypeOf ex Is Dispatcher.MessageFilterException
                    reason = "The quota of nodes inspected by a filter is exceeded."
                Case TypeOf ex Is EndpointNotFoundException
                    reason = "Remote endpoint could not be found or reached."
                Case TypeOf ex Is FaultException
                    reason = "SOAP Fault."
                Case TypeOf ex Is PoisonMessageException
                    reason = "The Message is deemed poison."
                Case TypeOf ex Is ProtocolException
                    reason = "Communication with the remote party is impossible due to mismatched data transfer protocols."
                Case TypeOf ex Is Security.MessageSecurityException
                    reason = "Error with the security applied on a message."
                Case TypeOf ex Is Security.SecurityAccessDeniedException
                    reason = "Security authorization request failed."
                Case TypeOf ex Is Security.SecurityNegotiationException
                    reason = "Error in negotiating the security context for a message."
                Case TypeOf ex Is ServerTooBusyException
                    reason = "Server is too busy to accept a message."
                Case TypeOf ex Is ServiceActivationException
                    reason = "Service failed to activate."
                Case Else
                    reason = ex.Message
            End Select
            Return reason
        End Function
        Private Sub CloseApplication()
            ' Environment.Exit ends the process with exit code 0. Nothing after this call in the
            ' caller runs, and no value is returned.
            Environment.Exit(0)
        End Sub
#End Region

#Region " GetFMGrowingSeason "
        ' Declarations
        Public Function GetFMGrowingSeason(ByVal stateAbbreviation As String) As TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeasonDatasetEntity Implements ISystemAdminClinicService.GetFMGrowingSeason

            ' Loads the growing season for one state. The work item must already be set, because
            ' it is read here without a null check. An expired session leads to a fresh login and
            ' a repeat call. A connectivity failure shows the Retry/Cancel dialog.
            Dim returnValue As TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeasonDatasetEntity = Nothing

            Dim sessionID As Guid

            ' The catch order matters. FaultException(Of TALMEBEXServiceException) derives from
            ' FaultException, which derives from CommunicationException. Typed faults are handled
            ' first, then other faults, then everything else, including transport failures.
            Try
                ' A new client is created and disposed for each call. It is built from the
                ' endpoint chosen in the Workitem setter.
                Using clnt As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' Get the session
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Connect to the server side components
                    returnValue = clnt.GetFMGrowingSeason(sessionID, stateAbbreviation)
                End Using

            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                ' An expired session is recognised only by this exact fault text, compared without
                ' regard to case. Any other fault message is rethrown.
                If (ex.Message.Equals("Session does not exist", System.StringComparison.CurrentCultureIgnoreCase)) Then
                    ' The flag goes on the root work item, not this one. It is set before
                    ' Authenticate is called, so it is already in place during the login.
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' The repeat call reads SessionID again and so picks up the session from the
                    ' new login. Nothing limits the repeats: if the server keeps rejecting the
                    ' session, this cycle runs again, one stack frame deeper each time.
                    returnValue = GetFMGrowingSeason(stateAbbreviation)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                ' ReThrowException returns only for a CommunicationException. Any other exception
                ' is thrown from inside it and leaves this method.
                Dim uimsg As MsgBoxResult = ReThrowException(ex)

                If Not uimsg.Equals(Nothing) Then

                    ' We need to determine how to proceed based on what action the user wants to take

                    ' Option #1 - allow the exception to propogate, as when a user selects Retry from 
                    ' within the UI Exception Handler. Normal flow of control continues.
                    If uimsg.Equals(MsgBoxResult.Retry) Then
                        ' Retry repeats the whole call recursively, rereading SessionID. Every
                        ' further failure adds a frame and shows the dialog again. Any answer
                        ' other than Retry ends the process.
                        returnValue = GetFMGrowingSeason(stateAbbreviation)
                    Else
                        ' Option #2 - Shutdown the application due to the Abort action by the user or default 
                        ' when the message box is instantiated
                        CloseApplication()
                    End If
                End If
            End Try

            Return returnValue

        End Function

#End Region

#Region " SaveFMGrowingSeason "
        ' Declarations
        Public Function SaveFMGrowingSeason(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeasonDatasetEntity, ByVal stateAbbreviation As String) As TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeasonDatasetEntity Implements ISystemAdminClinicService.SaveFMGrowingSeason

            ' Saves the growing season for one state. The session travels inside the entity, and
            ' an expired session is renewed before the same entity is sent again.
            Dim returnValue As TALMEBEX.Services.SystemAdministration.BusinessObjects.FMGrowingSeasonDatasetEntity = Nothing

            Dim sessionID As Guid
            Dim newSessionID As Guid

            Try
                Using clnt As New SystemAdminClinicServicesServiceClient(_endPoint)
                    'Get the session
                    If _workitem IsNot Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                            ' Save operations carry the session inside the entity rather than as a
                            ' separate argument, so the entity is stamped with the current
                            ' SessionID before sending. The caller's object is changed.
                            If Not entity.SessionID.Equals(sessionID) Then
                                entity.SessionID = sessionID
                            End If
                        End If
                    End If

                    ' Connect to the server side components
                    returnValue = clnt.SaveFMGrowingSeason(entity, stateAbbreviation)
                End Using

            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If (ex.Message.Equals("Session does not exist", System.StringComparison.CurrentCultureIgnoreCase)) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' Rereading SessionID after Authenticate is what gives the resubmitted entity
                    ' the new session. The repeat call also restamps it from the work item.
                    If _workitem.Items.Contains("SessionID") Then
                        newSessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = newSessionID
                    returnValue = SaveFMGrowingSeason(entity, stateAbbreviation)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim uimsg As MsgBoxResult = ReThrowException(ex)

                If Not uimsg.Equals(Nothing) Then

                    ' We need to determine how to proceed based on what action the user wants to take

                    ' Option #1 - allow the exception to propogate, as when a user selects Retry from 
                    ' within the UI Exception Handler. Normal flow of control continues.
                    If uimsg.Equals(MsgBoxResult.Retry) Then
                        ' Retry resubmits the same entity object, already stamped with the current
                        ' session.
                        returnValue = SaveFMGrowingSeason(entity, stateAbbreviation)
                    Else
                        ' Option #2 - Shutdown the application due to the Abort action by the user or default 
                        ' when the message box is instantiated
                        CloseApplication()
                    End If
                End If
            End Try

            Return returnValue

        End Function

#End Region

#Region " GetHotCardReasons "
        ' Declarations
        Public Function GetHotCardReasons() As TALMEBEX.Services.SystemAdministration.BusinessObjects.HotCardReasonDatasetEntity Implements ISystemAdminClinicService.GetHotCardReasons

            ' Same flow as GetFMGrowingSeason, with the session as the only argument to the
            ' server.
            Dim returnValue As TALMEBEX.Services.SystemAdministration.BusinessObjects.HotCardReasonDatasetEntity = Nothing

            Dim sessionID As Guid

            Try
                Using clnt As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' Get the session
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Connect to the server side components
                    returnValue = clnt.GetHotCardReasons(sessionID)
                End Using

            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If (ex.Message.Equals("Session does not exist", System.StringComparison.CurrentCultureIgnoreCase)) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    returnValue = GetHotCardReasons()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim uimsg As MsgBoxResult = ReThrowException(ex)

                If Not uimsg.Equals(Nothing) Then

                    ' We need to determine how to proceed based on what action the user wants to take

                    ' Option #1 - allow the exception to propogate, as when a user selects Retry from 
                    ' within the UI Exception Handler. Normal flow of control continues.
                    If uimsg.Equals(MsgBoxResult.Retry) Then
                        returnValue = GetHotCardReasons()
                    Else
                        ' Option #2 - Shutdown the application due to the Abort action by the user or default 
                        ' when the message box is instantiated
                        CloseApplication()
                    End If
                End If
            End Try

            Return returnValue

        End Function
        ''' <summary>
        ''' Same flow as the parameterless overload, except that an expired-session fault can be
        ''' rethrown instead of leading to a login.
        ''' </summary>
        Public Function GetHotCardReasons(ByVal suppressRelogin As Boolean) As TALMEBEX.Services.SystemAdministration.BusinessObjects.HotCardReasonDatasetEntity Implements ISystemAdminClinicService.GetHotCardReasons

            Dim returnValue As TALMEBEX.Services.SystemAdministration.BusinessObjects.HotCardReasonDatasetEntity = Nothing

            Dim sessionID As Guid

            Try
                Using clnt As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' Get the session
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Connect to the server side components
                    returnValue = clnt.GetHotCardReasons(sessionID)
                End Using

            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If (ex.Message.Equals("Session does not exist", System.StringComparison.CurrentCultureIgnoreCase)) Then
                    ' When suppressRelogin is True, the fault is rethrown: no login, no repeat.
                    If Not suppressRelogin Then
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                        authService.Authenticate()
                    Else
                        ReThrowException(ex)
                    End If
                    ' The repeat follows the login. A Retry from the connectivity dialog below
                    ' keeps suppressRelogin.
                    returnValue = GetHotCardReasons()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim uimsg As MsgBoxResult = ReThrowException(ex)

                If Not uimsg.Equals(Nothing) Then

                    ' We need to determine how to proceed based on what action the user wants to take

                    ' Option #1 - allow the exception to propogate, as when a user selects Retry from 
                    ' within the UI Exception Handler. Normal flow of control continues.
                    If uimsg.Equals(MsgBoxResult.Retry) Then
                        returnValue = GetHotCardReasons(suppressRelogin)
                    Else
                        ' Option #2 - Shutdown the application due to the Abort action by the user or default 
                        ' when the message box is instantiated
                        CloseApplication()
                    End If
                End If
            End Try

            Return returnValue

        End Function

#End Region

#Region " GetGrowthData "
        ' Declarations
        Public Function GetGrowthData() As TALMEBEX.Services.SystemAdministration.BusinessObjects.GrowthDataDatasetEntity Implements ISystemAdminClinicService.GetGrowthData

            ' Same flow as GetFMGrowingSeason, with the session as the only argument to the
            ' server.
            Dim returnValue As TALMEBEX.Services.SystemAdministration.BusinessObjects.GrowthDataDatasetEntity = Nothing

            Dim sessionID As Guid

            Try
                Using clnt As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' Get the session
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Connect to the server side components
                    returnValue = clnt.GetGrowthData(sessionID)
                End Using

            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If (ex.Message.Equals("Session does not exist", System.StringComparison.CurrentCultureIgnoreCase)) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    returnValue = GetGrowthData()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim uimsg As MsgBoxResult = ReThrowException(ex)

                If Not uimsg.Equals(Nothing) Then

                    ' We need to determine how to proceed based on what action the user wants to take

                    ' Option #1 - allow the exception to propogate, as when a user selects Retry from 
                    ' within the UI Exception Handler. Normal flow of control continues.
                    If uimsg.Equals(MsgBoxResult.Retry) Then
                        returnValue = GetGrowthData()
                    Else
                        ' Option #2 - Shutdown the application due to the Abort action by the user or default 
                        ' when the message box is instantiated
                        CloseApplication()
                    End If
                End If
            End Try

            Return returnValue

        End Function
        ''' <summary>
        ''' Same flow as the parameterless overload, except that an expired-session fault can be
        ''' rethrown instead of leading to a login.
        ''' </summary>
        Public Function GetGrowthData(ByVal suppressRelogin As Boolean) As TALMEBEX.Services.SystemAdministration.BusinessObjects.GrowthDataDatasetEntity Implements ISystemAdminClinicService.GetGrowthData

            Dim returnValue As TALMEBEX.Services.SystemAdministration.BusinessObjects.GrowthDataDatasetEntity = Nothing

            Dim sessionID As Guid

            Try
                Using clnt As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' Get the session
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Connect to the server side components
                    returnValue = clnt.GetGrowthData(sessionID)
                End Using

            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If (ex.Message.Equals("Session does not exist", System.StringComparison.CurrentCultureIgnoreCase)) Then
                    ' As in the hot card overload, suppressRelogin rethrows the fault.
                    If Not suppressRelogin Then
                        _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                        Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                        authService.Authenticate()
                    Else
                        ReThrowException(ex)
                    End If
                    returnValue = GetGrowthData()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim uimsg As MsgBoxResult = ReThrowException(ex)

                If Not uimsg.Equals(Nothing) Then

                    ' We need to determine how to proceed based on what action the user wants to take

                    ' Option #1 - allow the exception to propogate, as when a user selects Retry from 
                    ' within the UI Exception Handler. Normal flow of control continues.
                    If uimsg.Equals(MsgBoxResult.Retry) Then
                        returnValue = GetGrowthData(suppressRelogin)
                    Else
                        ' Option #2 - Shutdown the application due to the Abort action by the user or default 
                        ' when the message box is instantiated
                        CloseApplication()
                    End If
                End If
            End Try

            Return returnValue

        End Function

#End Region

#Region " GetIncomeGuidelines "
        ' Declarations
        Public Function GetIncomeGuidelines() As TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelinesDatasetEntity Implements ISystemAdminClinicService.GetIncomeGuidelines

            ' Same flow as GetFMGrowingSeason, with the session as the only argument to the
            ' server.
            Dim returnValue As TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelinesDatasetEntity = Nothing

            Dim sessionID As Guid

            Try
                Using clnt As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' Get the session
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Connect to the server side components
                    returnValue = clnt.GetIncomeGuidelines(sessionID)
                End Using

            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If (ex.Message.Equals("Session does not exist", System.StringComparison.CurrentCultureIgnoreCase)) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    returnValue = GetIncomeGuidelines()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim uimsg As MsgBoxResult = ReThrowException(ex)

                If Not uimsg.Equals(Nothing) Then

                    ' We need to determine how to proceed based on what action the user wants to take

                    ' Option #1 - allow the exception to propogate, as when a user selects Retry from 
                    ' within the UI Exception Handler. Normal flow of control continues.
                    If uimsg.Equals(MsgBoxResult.Retry) Then
                        returnValue = GetIncomeGuidelines()
                    Else
                        ' Option #2 - Shutdown the application due to the Abort action by the user or default 
                        ' when the message box is instantiated
                        CloseApplication()
                    End If
                End If
            End Try

            Return returnValue

        End Function

#End Region

#Region " SaveIncomeGuidelines "
        ' Declarations
        Public Function SaveIncomeGuidelines(ByVal entity As TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelinesDatasetEntity) As TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelinesDatasetEntity Implements ISystemAdminClinicService.SaveIncomeGuidelines

            ' Same stamping and re-login flow as SaveFMGrowingSeason. The caller's entity is
            ' changed.
            Dim returnValue As TALMEBEX.Services.SystemAdministration.BusinessObjects.IncomeGuidelinesDatasetEntity = Nothing

            Dim sessionID As Guid
            Dim newSessionID As Guid

            Try
                Using clnt As New SystemAdminClinicServicesServiceClient(_endPoint)
                    'Get the session
                    If _workitem IsNot Nothing Then
                        If _workitem.Items.Contains("SessionID") Then
                            sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                            ' The entity is restamped only when its SessionID differs from the
                            ' work item's session.
                            If Not entity.SessionID.Equals(sessionID) Then
                                entity.SessionID = sessionID
                            End If
                        End If
                    End If

                    ' Connect to the server side components
                    returnValue = clnt.SaveIncomeGuidelines(entity)
                End Using

            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If (ex.Message.Equals("Session does not exist", System.StringComparison.CurrentCultureIgnoreCase)) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    ' Rereading SessionID after Authenticate gives the resubmitted entity the new
                    ' session.
                    If _workitem.Items.Contains("SessionID") Then
                        newSessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If
                    entity.SessionID = newSessionID
                    returnValue = SaveIncomeGuidelines(entity)
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim uimsg As MsgBoxResult = ReThrowException(ex)

                If Not uimsg.Equals(Nothing) Then

                    ' We need to determine how to proceed based on what action the user wants to take

                    ' Option #1 - allow the exception to propogate, as when a user selects Retry from 
                    ' within the UI Exception Handler. Normal flow of control continues.
                    If uimsg.Equals(MsgBoxResult.Retry) Then
                        ' Retry resubmits the same entity object, already stamped with the current
                        ' session.
                        returnValue = SaveIncomeGuidelines(entity)
                    Else
                        ' Option #2 - Shutdown the application due to the Abort action by the user or default 
                        ' when the message box is instantiated
                        CloseApplication()
                    End If
                End If
            End Try

            Return returnValue

        End Function

#End Region

#Region " GetInterviewStarters "
        ' Declarations
        Public Function GetInterviewStarters() As TALMEBEX.Services.SystemAdministration.BusinessObjects.InterviewStartersDatasetEntity Implements ISystemAdminClinicService.GetInterviewStarters

            ' Same flow as GetFMGrowingSeason, with the session as the only argument to the
            ' server.
            Dim returnValue As TALMEBEX.Services.SystemAdministration.BusinessObjects.InterviewStartersDatasetEntity = Nothing

            Dim sessionID As Guid

            Try
                Using clnt As New SystemAdminClinicServicesServiceClient(_endPoint)
                    ' Get the session
                    If _workitem.Items.Contains("SessionID") Then
                        sessionID = CType(_workitem.Items.Get("SessionID"), Guid)
                    End If

                    ' Connect to the server side components
                    returnValue = clnt.GetInterviewStarters(sessionID)
                End Using

            Catch ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)

                If (ex.Message.Equals("Session does not exist", System.StringComparison.CurrentCultureIgnoreCase)) Then
                    _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                    Dim authService As IAuthenticationService = _workitem.Services.Get(Of IAuthenticationService)(True)
                    authService.Authenticate()
                    returnValue = GetInterviewStarters()
                Else
                    ReThrowException(ex)
                End If

            Catch ex As FaultException
                ReThrowException(ex)
            Catch ex As Exception
                Dim uimsg As MsgBoxResult = ReThrowException(ex)

                If Not uimsg.Equals(Nothing) Then

                    ' We need to determine how to proceed based on what action the user wants to take

                    ' Option #1 - allow the exception to propogate, as when a user selects Retry from 
                    ' within the UI Exception Handler. Normal flow of control continues.
                    If uimsg.Equals(MsgBoxResult.Retry) Then
                        returnValue = GetInterviewStarters()
                    Else
                        ' Option #2 - Shutdown the application due to the Abort action by the user or default 
                        ' when the message box is instantiated
                        CloseApplication()
                    End If
                End If
            End Try

            Return returnValue

        End Function

#End Region

    End Class
End Namespace
