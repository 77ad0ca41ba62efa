''' <summary>DirectDistribution's start-up (StartUp.Main) on an offline workstation of a state that uses local MIMETO servers.</summary>
Public Class DirectDistributionTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub OfflineInAStateWithLocalServersItRefusesToRunAndOpensNoWindow()
        Dim run As ProgramRun = ProgramRun.Run(AddressOf DirectDistribution.StartUp.Main)

        Assert.False(run.TimedOut, run.ToString())
        Assert.Null(run.Exception)
        Dim message As ProgramRun.Message = Assert.Single(run.Messages)
        Assert.Equal("Direct Distribution", message.Caption)
        Assert.Equal("The Direct Distribution application cannot run at this time because the WIC Session Manager is in offline mode.", message.Text)
        Assert.Empty(run.Windows)
    End Sub

End Class
