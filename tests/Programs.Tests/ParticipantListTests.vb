''' <summary>
''' ParticipantList's start-up (Startup.Main) on an offline workstation of a state that uses local MIMETO servers: the
''' State Office (and CAS) mode stops there; the clinic mode goes on.
''' </summary>
Public Class ParticipantListTests
    Implements IClassFixture(Of StandInServer)

    Private Const StateOfficeRefusal As String = "The State Office application cannot run at this time because the WIC Session Manager is in offline mode."

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub OfflineTheStateOfficeModeRefusesToRunAndOpensNoWindow()
        Dim run As ProgramRun = ProgramRun.Run(Sub() ParticipantList.Startup.Main({"state"}))

        Assert.False(run.TimedOut, run.ToString())
        Assert.Null(run.Exception)
        Dim message As ProgramRun.Message = Assert.Single(run.Messages)
        Assert.Equal("State Office", message.Caption)
        Assert.Equal(StateOfficeRefusal, message.Text)
        Assert.Empty(run.Windows)
    End Sub

    <Fact>
    Public Sub OfflineTheClinicModeGoesOnPastTheOfflineCheck()
        ' Past the offline check the clinic mode configures remoting from the process's config file, which the test runner
        ' does not have (bin/xunit.console.exe.config), so it stops there: the start-up error handler reports that under
        ' the program's caption, not as an offline refusal.
        Dim run As ProgramRun = ProgramRun.Run(Sub() ParticipantList.Startup.Main({"clinic"}))

        Assert.False(run.TimedOut, run.ToString())
        Assert.Null(run.Exception)
        Dim message As ProgramRun.Message = Assert.Single(run.Messages)
        Assert.Equal("Participant List", message.Caption)
        Assert.NotEqual(StateOfficeRefusal, message.Text)
        Assert.DoesNotContain("offline mode", message.Text)
        Assert.DoesNotContain("Another copy of this application", message.Text)
        Assert.Empty(run.Windows)
    End Sub

End Class
