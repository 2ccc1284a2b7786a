Imports System.Diagnostics
Imports System.IO
Imports System.ServiceModel
Imports System.Threading
Imports System.Threading.Tasks
Imports Stubs
Imports TALMEBEX.Services.Base.BusinessObjects
Imports TALMEBEX.Services.SystemAdministration.BusinessObjects
Imports TALMEBEX.SystemAdminCSProxyService
Imports Xunit

''' <summary>
''' The paths that every member shares: an expired session, a server fault and a lost connection.
''' </summary>
Public Class SharedPathTests
    Inherits ModuleTest

    ''' <summary>
    ''' The constructor puts risk codes with this Guid, so GetRisk has a known row to return in each
    ''' test.
    ''' </summary>
    Private ReadOnly Id As Guid = Guid.NewGuid()

    Public Sub New(ByVal servers As Servers)
        MyBase.New(servers)
        Servers.Server.Put(New RiskDatasetEntity With {.ParticipantRiskCodeList = {New ParticipantRiskCode With {.ID = Id}}})
    End Sub

    ''' <summary>
    ''' Ends, on the server, the session held under SessionID and returns that ID, so the test can
    ''' check afterwards whether the work item moved to a new session.
    ''' </summary>
    Private Function EndSession() As Guid
        Dim expired As Guid = CType(RootWorkItem.Items.Get("SessionID"), Guid)
        SystemAdminServer.EndSession(expired)
        Return expired
    End Function

    <Fact>
    Public Sub ExpiredSessionLogsInAgainAndRepeatsTheGet()
        Dim expired As Guid = EndSession()

        ' The session was ended, yet the Get must still return the row. The test expects a fresh
        ' login that sets SetForLoginAgain and a new SessionID, followed by a repeat of the call.
        Assert.Equal(Id, Service.GetRisk().ParticipantRiskCodeList(0).ID)
        Assert.Equal(True, RootWorkItem.Items.Get("SetForLoginAgain"))
        Assert.NotEqual(expired, RootWorkItem.Items.Get("SessionID"))
    End Sub

    <Fact>
    Public Sub ExpiredSessionResubmitsTheSaveWithTheNewSession()
        Dim expired As Guid = EndSession()

        ' The entity is sent with the expired session ID. The returned entity must carry the new
        ' one from the root work item, and the Get after it shows the resubmitted save was stored.
        Dim saved As WaitlistDatasetEntity = Service.SaveWaitList(New WaitlistDatasetEntity With {.SessionID = expired, .WaitListCriteriaList = {New WaitListCriteria With {.ID = Id}}})
        Assert.Equal(RootWorkItem.Items.Get("SessionID"), saved.SessionID)
        Assert.NotEqual(expired, saved.SessionID)
        Assert.Equal(Id, Service.GetWaitList().WaitListCriteriaList(0).ID)
    End Sub

    <Fact>
    Public Sub SuppressedReloginRethrowsTheExpiredSessionWithoutLoggingIn()
        Dim expired As Guid = EndSession()

        Dim calls As Func(Of Object)() = {
            Function() Service.GetRisk(suppressRelogin:=True), Function() Service.GetProgramParticipation(True),
            Function() Service.GetFMGrowingSeasonReadonly(True), Function() Service.GetWaitList(True),
            Function() Service.GetBloodWorkRiskValues(True), Function() Service.GetIncomeGuidelinesReadOnly(True)}
        ' Assert.Throws(Of Exception) passes only for exactly Exception, not a derived type, so
        ' each suppressed call must raise a plain Exception. No login follows, so no flag is set
        ' and SessionID stays the expired one.
        For Each suppressedCall As Func(Of Object) In calls
            Assert.StartsWith("Session does not exist", Assert.Throws(Of Exception)(Sub() suppressedCall()).Message)
        Next
        Assert.False(RootWorkItem.Items.Contains("SetForLoginAgain"))
        Assert.Equal(expired, RootWorkItem.Items.Get("SessionID"))
    End Sub

    <Fact>
    Public Sub ServerFaultCarriesTheDetailLinesAndErrorId()
        ' The expected message joins the fault reason, the detail Message and each Exceptions
        ' entry with vbCrLf; the ErrorId goes into Data under ErrorID.
        Dim detail As New TALMEBEXServiceException With {.Message = "Risk codes are locked.", .Exceptions = {"first cause", "second cause"}, .ErrorId = 4711}
        Servers.Server.FailNextCall(New FaultException(Of TALMEBEXServiceException)(detail, "Save failed."))

        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() Service.GetRisk())
        Assert.Equal("Save failed." & vbCrLf & "Risk codes are locked." & vbCrLf & "first cause" & vbCrLf & "second cause", ex.Message)
        Assert.Equal(4711, ex.Data("ErrorID"))
    End Sub

    <Fact>
    Public Sub ServerFaultMessageIsCutAt2000CharactersAndZeroErrorIdIsLeftOut()
        Dim detail As New TALMEBEXServiceException With {.Message = New String("d"c, 300), .Exceptions = {}}
        Servers.Server.FailNextCall(New FaultException(Of TALMEBEXServiceException)(detail, New String("f"c, 1900)))

        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() Service.GetRisk())
        ' Worked length: 1900 f, plus 2 for vbCrLf, plus 98 of the 300 d, gives 2000 characters,
        ' the cut. The empty Exceptions list adds no lines.
        Assert.Equal(New String("f"c, 1900) & vbCrLf & New String("d"c, 98), ex.Message)
        Assert.False(ex.Data.Contains("ErrorID"))
    End Sub

    <Fact>
    Public Sub FaultWithoutDetailKeepsItsMessage()
        Servers.Server.FailNextCall(New FaultException("The server is busy."))

        ' The server's WCF answers a fault without detail with its own reason, which the call keeps.
        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() Service.GetRisk())
        Assert.StartsWith("The server was unable to process the request", ex.Message)
    End Sub

    ''' <summary>
    ''' Returns whether xdotool exited with 0, which the loops read from search as the dialog being
    ''' visible. Output is read to its end before WaitForExit so a full pipe cannot stall the child.
    ''' </summary>
    Private Shared Function Xdotool(ByVal arguments As String) As Boolean
        Using process As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            Return process.ExitCode = 0
        End Using
    End Function

    ''' <summary>
    ''' Waits for the connectivity dialog, does what must come first, then presses the key until the
    ''' dialog is gone (a key pressed while it is still starting up is lost); 30 seconds at most each.
    ''' </summary>
    Private Shared Sub AnswerConnectivityDialog(ByVal key As String, Optional ByVal beforeAnswer As Action = Nothing)
        Dim deadline As Date = Date.Now.AddSeconds(30)
        ' The first loop also ends at its deadline with no window found, so beforeAnswer and the
        ' key loop run in any case. The anchored title matches only Connectivity Problem exactly.
        Do Until Xdotool("search --onlyvisible --name ""^Connectivity Problem$""") OrElse Date.Now > deadline
            Thread.Sleep(200)
        Loop
        If beforeAnswer IsNot Nothing Then beforeAnswer()
        deadline = Date.Now.AddSeconds(30)
        Do While Xdotool("search --onlyvisible --name ""^Connectivity Problem$""") AndAlso Date.Now < deadline
            Xdotool("key " & key)
            Thread.Sleep(500)
        Loop
    End Sub

    <Fact>
    Public Sub LostConnectionRetryRepeatsTheCallOnceTheServerIsBack()
        ' With the server stopped, GetRisk fails and the dialog shows. The task restarts the
        ' server once the dialog is up, then presses Return, and GetRisk blocks until the repeated
        ' call succeeds. Waiting on the task raises any error it hit.
        Servers.Server.Stop()
        Dim answer As Task = Task.Run(Sub() AnswerConnectivityDialog("Return", AddressOf Servers.Server.Start))

        Dim risk As RiskDatasetEntity = Service.GetRisk()
        answer.Wait()
        Assert.Equal(Id, risk.ParticipantRiskCodeList(0).ID)
    End Sub

    <Fact>
    Public Sub LostConnectionWithoutAWorkItemIsThrownWithoutRetrying()
        Servers.Server.Stop()
        Try
            ' A service made with New has no work item, so the call must throw without a dialog.
            ' Finally restarts the server because the rest of the collection shares it.
            Assert.Throws(Of Exception)(Sub() Call New SystemAdminClinicService().SaveFMGrowingSeason(New FMGrowingSeasonDatasetEntity(), "OK"))
        Finally
            Servers.Server.Start()
        End Try
    End Sub

    <Fact>
    Public Sub LostConnectionCancelEndsTheApplication()
        ' Cancel ends the application, so the call runs in CancelHost.exe, beside the test
        ' assembly, as a separate mono process.
        Dim cancelHost As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(SharedPathTests).Assembly.CodeBase).LocalPath), "CancelHost.exe")
        Using child As Process = Process.Start(New ProcessStartInfo("mono", """" & cancelHost & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            AnswerConnectivityDialog("Escape")
            ' Exit code 0 without The call returned. in the output shows the child ended inside
            ' the call.
            Dim output As String = child.StandardOutput.ReadToEnd()
            Assert.True(child.WaitForExit(30000))
            Assert.Equal(0, child.ExitCode)
            Assert.DoesNotContain("The call returned.", output)
        End Using
    End Sub
End Class
