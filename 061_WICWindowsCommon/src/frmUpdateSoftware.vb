' Checks for and downloads application updates through the auUpdater component, reporting progress
' on one label and progress bar. Becoming visible calls BeginUpdate. BeginUpdate closes at once if
' no update URL is configured; otherwise it gives the updater the URL and the user's decrypted
' credentials, then asks it to check. When an update is found, OnUpdateDetected enlarges the bar
' by the number of files and assemblies and starts the download. Each downloaded artifact steps
' the bar, and completion records RestartPending and closes. A one-minute timer watches the
' tracking phase, and it can prompt for a restart and shut down every executable in the
' application folder.
Imports Wic
Imports DRALENIA.BPDS.Updater
Imports WIC.Common
Public Class frmUpdateSoftware
    Inherits System.Windows.Forms.Form
    Dim CurrentCursor As Cursor
    ''' <summary>
    ''' Set only in the completion handler, before Close, so a caller can read it after the form has
    ''' closed.
    ''' </summary>
    Public RestartPending As Boolean = False 'whether restart of exe is required

    ''' <summary>
    ''' These two flags let Timer1_Tick tell an update handled in this session apart from a
    ''' Completed phase it finds on its own.
    ''' </summary>
    Dim mUpdateDetected As Boolean = False
    Dim mUpdateCompleted As Boolean = False

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region "New Methods"
    Public Sub BeginUpdate()
        Dim key As String = String.Empty
        Dim iV As String = String.Empty
        Dim crpt As New DRALENIA.BPDS.Security.CryptographicProvider()
        ' Stages run on a scale of 4: checking is 2, downloading is 3 and finished is 4.
        UpdateProgress("Checking for Software Updates ...", 2, 4)

        Dim start As SessionSettings = SessionSettings.Load
        ' With no update URL, the form closes without contacting the updater.
        If start.UpdateURL Is Nothing OrElse start.UpdateURL.Length < 1 Then
            Cursor = CurrentCursor
            Close()
            Exit Sub
        End If

        ' key and iV are passed here and then used to decrypt the stored password for the updater.
        WIC.Common.Utilities.GetParts(key, iV)

        Dim oAuthMgr As WIC.Shared.Security.AuthenticationManager
        ' Any exception while configuring the updater is swallowed, so CheckForUpdates still runs
        ' with whatever properties were set.
        Try
            CurrentCursor = Cursor
            Cursor = Cursors.WaitCursor
            oAuthMgr = New WIC.Shared.Security.AuthenticationManager()
            With auUpdater
                .UpdateUrl = start.UpdateURL
                .UserId = oAuthMgr.CurrentUser.UserId
                .Password = crpt.Decrypt(oAuthMgr.CurrentUser.Password, key, iV)
            End With
        Catch ex As Exception
        Finally

        End Try

        ' When updates are found, the form stays open and the rest of the flow is driven by the
        ' updater's events.
        If Not auUpdater.CheckForUpdates Then
            UpdateProgress("No updates are pending ...", 4, 4)
            Dim ts As New TimeSpan(0, 0, 1)
            Threading.Thread.Sleep(ts)
            Cursor = CurrentCursor
            Close()
        End If
    End Sub
    Private Sub UpdateProgress(ByVal msg As String, ByVal currentStep As Integer, ByVal totalSteps As Integer)
        Try
            lblStep.Text = msg
            With pbUpdate
                .Minimum = 1
                .Maximum = totalSteps
                .Value = currentStep
            End With
            Update()
        Catch ex As Exception
            Throw New Exception("frmUpdateSoftware::UpdateProgress() - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Advances the bar one step without changing Maximum, relying on OnUpdateDetected having
    ''' widened it; stepping past Maximum raises an exception that is rethrown with the method name.
    ''' </summary>
    Private Sub UpdateProgress(ByVal msg As String)
        Try
            lblStep.Text = msg
            With pbUpdate
                .Minimum = 1
                .Value += 1
            End With
            Update()
        Catch ex As Exception
            Throw New Exception("frmUpdateSoftware::UpdateProgress() - " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Event Handlers"


    Private Sub auUpdater_OnUpdateComplete(ByVal sender As Object, ByVal e As DRALENIA.BPDS.Updater.UpdateCompleteEventArgs) Handles auUpdater.OnUpdateComplete
        UpdateProgress("Updates downloaded ...", 4, 4)
        Dim ts As New TimeSpan(0, 0, 1)
        Threading.Thread.Sleep(ts)
        RestartPending = auUpdater.Tracking.RestartRequired
        Cursor = CurrentCursor
        mUpdateCompleted = True
        Close()
    End Sub

    Private Sub auUpdater_OnUpdateDetected(ByVal sender As Object, ByVal e As System.EventArgs) Handles auUpdater.OnUpdateDetected

        UpdateProgress("Downloading updates ...", 3, 4)
        ' Example: after stage 3 of 4, with 3 files and 2 assemblies, Maximum becomes 9, so up to
        ' five artifact steps fit. The bar is widened before DownloadUpdate so those steps stay in
        ' range.
        pbUpdate.Maximum += auUpdater.FileUpdates.Count + auUpdater.AssemblyUpdates.Count
        auUpdater.DownloadUpdate()
        mUpdateDetected = True
    End Sub

    Private Sub frmUpdateSoftware_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        ' The completed phase is checked once a minute.
        Timer1.Interval = 60000
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' BeginUpdate runs each time the form becomes visible, so showing it again repeats the check.
    ''' </summary>
    Private Sub frmUpdateSoftware_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then

            BeginUpdate()
        End If

    End Sub

    Private Sub auUpdater_OnArtifactDownloaded(ByVal sender As Object, ByVal e As DRALENIA.BPDS.Updater.ArtifactDownloadedEventArgs) Handles auUpdater.OnArtifactDownloaded
        ' The artifact name is appended straight after the ellipsis with no separator.
        UpdateProgress("Downloading updates ..." & e.ArtifactName)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' If this form detected or completed the update, the timer simply stops. Otherwise the
        ' phase is reset to Standby and saved before the user is told to restart and the
        ' applications are shut down.
        If auUpdater.Tracking.Phase = UpdatePhases.Completed Then
            If mUpdateDetected = False AndAlso mUpdateCompleted = False Then
                auUpdater.Tracking.Phase = UpdatePhases.Standby
                auUpdater.Tracking.Save()
                Timer1.Stop()
                MsgBox("Software updates have completed. Please restart the application.", MsgBoxStyle.OkOnly, "Software Updates")
                CloseAllApps()
            Else
                Timer1.Stop()
            End If

        End If
    End Sub
#End Region

#Region "Application closure"
    ''' <summary>
    ''' Code to close all applications that are using files from the exe
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseAllApps()

        ' The base directory is searched for *.exe files, and the last four characters are cut off
        ' to get process names (for example, "Client.exe" becomes "Client").
        Dim currentDomain As AppDomain = AppDomain.CurrentDomain
        Dim filePath As String = currentDomain.BaseDirectory
        Dim executableNamesArray As New ArrayList
        Dim executableName As String

        Dim folder As System.Text.StringBuilder = New System.Text.StringBuilder()
        With folder
            .Append(filePath.ToString())
            .Append("\*.exe")
        End With
        executableName = Dir(folder.ToString, FileAttribute.Normal)
        folder = Nothing
        Do Until executableName = ""
            executableNamesArray.Add(executableName.Remove(executableName.Length - 4, 4))
            executableName = Dir()
        Loop

        'Close open processes using file
        For Each appName As String In executableNamesArray
            ' The first pass only asks each window to close, which a process may ignore.
            CloseRunningProcesses(appName)
        Next

        ' After a ten-second wait, a second close request is sent, and any matching process still
        ' running is then killed.
        Threading.Thread.Sleep(10000)
        For Each appName As String In executableNamesArray
            CloseRunningProcesses(appName)
        Next

        For Each appName As String In executableNamesArray
            Dim currentProcess As Process = Process.GetCurrentProcess
            Dim requiredProcessArray As Process() = WIC.Common.Utilities.GetProcessesByName(appName)
            If requiredProcessArray.Length > 0 Then
                For Each requiredProcess As Process In requiredProcessArray
                    ' The current process is excluded so the shutdown can finish; it kills itself
                    ' last.
                    If currentProcess.Id <> requiredProcess.Id Then
                        requiredProcess.Kill()
                    End If
                Next
            End If
            requiredProcessArray = Nothing
            currentProcess = Nothing
        Next

        Dim currentProcess1 As Process = Process.GetCurrentProcess
        currentProcess1.Kill()
        currentDomain = Nothing
        filePath = Nothing
        executableNamesArray = Nothing
    End Sub

    ''' <summary>
    ''' code to close runnning process
    ''' </summary>
    ''' <param name="file">Process name</param>
    ''' <remarks></remarks>
    Private Sub CloseRunningProcesses(ByVal file As String)
        ' CloseMainWindow only posts a close request to each matching process other than this one,
        ' and it does not wait for the process to exit.
        Dim currentProcess As Process = Process.GetCurrentProcess
        Dim requiredProcessArray As Process() = WIC.Common.Utilities.GetProcessesByName(file)
        If requiredProcessArray.Length > 0 Then
            For Each requiredProcess As Process In requiredProcessArray
                If currentProcess.Id <> requiredProcess.Id Then
                    requiredProcess.CloseMainWindow()
                End If
            Next

        End If
        requiredProcessArray = Nothing
        currentProcess = Nothing
    End Sub
#End Region


End Class
