Imports System.Diagnostics
Imports System.IO

''' <summary>
''' One session, several programs: WicSessionManager finds the programs of the session by name. The programs run as
''' processes of bin/, as WicApploader starts them; log off ends every program of bin/, so these tests run alone.
''' </summary>
<CollectionDefinition("Session programs", DisableParallelization:=True)>
Public Class SessionProgramsCollection
End Class

<Collection("Session programs")>
Public Class SessionManagerTests

    Private Shared ReadOnly BinFolder As String = Path.GetDirectoryName(GetType(SessionManagerTests).Assembly.Location)

    Private Shared Function StartProgram(file As String, arguments As String) As Process
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(BinFolder, file) & """ " & arguments)
        info.UseShellExecute = False
        info.WorkingDirectory = BinFolder
        Return Process.Start(info)
    End Function

    <Fact>
    Public Sub ASecondSessionManagerAnswersAlreadyRunningAndEnds()
        ' The first shows its login and waits; the second, started as WicApploader starts it, finds the first running.
        Dim first As Process = StartProgram("WicSessionManager.exe", "ParticipantList.exe clinic")
        Try
            Threading.Thread.Sleep(5000)
            Dim second As Process = StartProgram("WicSessionManager.exe", "ParticipantList.exe clinic")
            Assert.True(second.WaitForExit(60000), "the second session manager did not end")
            Assert.False(first.HasExited)
        Finally
            If Not first.HasExited Then first.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub EveryListenerRaisesTheStateChangesOfItsProgram()
        ' The tray's listener is not always the first one made in its program.
        Dim first As New WIC.Messages.AppStateListener.ApplicationStateListener()
        Dim second As New WIC.Messages.AppStateListener.ApplicationStateListener()
        Dim heard As WIC.Messages.AppStateListener.ApplicationStateEventArgs = Nothing
        AddHandler second.StateChanged, Sub(state, session) heard = state
        Dim offline As New WIC.Messages.AppStateListener.WicSessionStateEventArgs(False)
        first.CHangeState(offline, Nothing)
        Assert.Same(offline, heard)
    End Sub

    <Fact>
    Public Sub LogOffClosesARunningModuleProgram()
        ' The workstation's settings (as start.sh copies them) name the session manager that closes the programs.
        File.Copy(Path.Combine(BinFolder, "..", "config", "SessionSettings.xml"), Path.Combine(BinFolder, "SessionSettings.xml"), True)
        Dim program As Process = StartProgram("ParticipantList.exe", "clinic")
        Try
            Threading.Thread.Sleep(5000)
            Assert.False(program.HasExited)

            WIC.Common.SessionSettings.Load(True)
            ' The tray's Log off (and the inactivity time-out) end the session this way.
            WicSessionManager.frmMain.Logout()

            Assert.True(program.WaitForExit(60000), "ParticipantList is still running after log off")
        Finally
            If Not program.HasExited Then program.Kill()
            ' The logoff run ends every program of bin/ a second time after ten seconds: it is waited for.
            For Each closer As Process In WIC.Common.Utilities.GetProcessesByName("WicSessionManager")
                closer.WaitForExit(60000)
            Next
        End Try
    End Sub

End Class
