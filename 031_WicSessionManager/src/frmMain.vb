' Runs as a notify-area icon whose tooltip shows the signed-in user and whether the session is
' online or offline, and logs the user off on request or after inactivity. On load it reads the
' current user, session settings and security settings, and if a positive timeout is configured it
' starts SessionTimer and stamps SessionTimeout.txt. SessionTimer compares that file's last write
' time with the timeout and shows frmTimeOutReminder, whose Cancel result leads to Logoff(True).
' The tooltip text is rebuilt at load, on listener StateChanged events, and by MIMETOTimer when
' SessionSettings.xml changes.
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Shared.Security
Imports WIC.ServiceAgents
Imports System.IO

Public Class frmMain

    Private mResourceManager As New ResourceManager
    Private mSettings As SessionSettings
    ''' <summary>
    ''' Declared WithEvents so StateChangeHandler receives StateChanged; it is only created when a
    ''' user is present at load.
    ''' </summary>
    Private WithEvents mListener As WIC.Messages.AppStateListener.ApplicationStateListener
    Private mAuthenticationManager As AuthenticationManager
    ''' <summary>
    ''' Re-entrance guard for the context menu actions: set while a dialog or logoff runs, so a
    ''' second click in the meantime does nothing.
    ''' </summary>
    Private DisableContextMenus As Boolean = False
    ''' <summary>
    ''' The last write time of this file, next to the executing assembly, stands for the session's
    ''' last activity and is read by SessionTimer_Tick.
    ''' </summary>
    Private mTimeoutFileName As String
    ''' <summary>
    ''' Only element 0 of these settings is consulted for the timeout.
    ''' </summary>
    Private mSecuritySettings As SecuritySettings

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Hidden from the taskbar and minimized so that only the notify icon is visible.
        Me.ShowInTaskbar = False
        Me.WindowState = FormWindowState.Minimized
        Me.mTimeoutFileName = Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "SessionTimeout.txt")

        niSessionManager.Icon = mResourceManager.GetIcon(4008)
        mAuthenticationManager = New AuthenticationManager

        ' With no current user, the status text, listener, security settings and SessionTimer are
        ' all left untouched; only the MIMETOTimer decision below still runs.
        If mAuthenticationManager.CurrentUser IsNot Nothing Then
            ' Show information about the current user
            Dim txtStatus As New System.Text.StringBuilder
            With txtStatus
                .Append("User: " &
                  mAuthenticationManager.CurrentUser.Name & vbCrLf)
                ' mSettings is only loaded in this branch, which is why MIMETOTimer_Tick checks it
                ' for Nothing.
                mSettings = SessionSettings.Load()
                If mSettings.IsOnLine Then
                    .Append("Online (" & mSettings.WicServicesURL & ")")
                Else
                    .Append("Offline")
                End If
            End With
            mListener = New WIC.Messages.AppStateListener.ApplicationStateListener()

            ' Truncate the string if it is longer than 63 characters because IcoNotify has a character 
            ' limit of 63 characters.
            ' http://support.microsoft.com/default.aspx?kbid=306518
            If txtStatus.Length > 63 Then txtStatus.Length = 63

            niSessionManager.Text = txtStatus.ToString

            ' Credentials are reset before the security service is asked for settings.
            Call ServiceInstance.ResetSecurityCredentials()
            mSecuritySettings = Instance.SecurityServicesAgent().GetSecuritySettings()
            ' Missing or empty settings stop the timer; a zero or negative timeout also stops it
            ' through the final Else.
            If mSecuritySettings Is Nothing OrElse mSecuritySettings.Count = 0 Then
                SessionTimer.Stop()
            ElseIf mSecuritySettings(0).UserSessionTimeoutMinutes > 0 Then
                SessionTimer.Start()

                Dim fileName As String = Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "SessionTimeout.txt")

                ' set file content to current time
                If Not File.Exists(fileName) Then
                    Dim file As New StreamWriter(fileName, False)
                    file.Write(Now())
                    file.Close()
                Else
                    File.WriteAllText(fileName, Now().ToString())
                End If

            Else
                SessionTimer.Stop()
            End If

        End If

        ' Decided whether or not a user is signed in.
        If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() Then
            ' SessionSettings.xml is polled every 2 seconds, and only for states with local MIMETO
            ' servers.
            MIMETOTimer.Interval = 2000
            MIMETOTimer.Start()
        Else
            MIMETOTimer.Stop()
        End If
    End Sub

    Private Sub miLogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miLogout.Click
        ' Guard held for the whole logoff; if the user confirms, the process ends before it is
        ' cleared.
        If Not DisableContextMenus Then
            DisableContextMenus = True
            Logoff()
            DisableContextMenus = False
        End If
    End Sub

    ''' <summary>
    ''' A manual logoff asks for confirmation with No as the default button, while a timeout logs
    ''' off without asking; either way a logoff ends the whole process with End, and answering No
    ''' changes nothing.
    ''' </summary>
    Private Sub Logoff(Optional ByVal invokedBySessionTimeout As Boolean = False)
        Dim appManager As New WIC.Shared.Security.ApplicationManager
        If appManager IsNot Nothing Then
            Dim message As String = mResourceManager.GetString(10099)
            If Not invokedBySessionTimeout Then
                If MsgBox(message, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, "WIC Session Manager") = MsgBoxResult.Yes Then
                    niSessionManager.Text = "Logging Off..."
                    Logout()
                    niSessionManager.Visible = False
                    niSessionManager.Icon = Nothing
                    End
                End If
            Else
                niSessionManager.Text = "Logging Off..."

                Logout()
                niSessionManager.Visible = False
                niSessionManager.Icon = Nothing
                End

            End If
        End If
        appManager = Nothing
    End Sub


    ''' <summary>
    ''' Shared so it can run without a form; it calls the utility Logout and then clears Locations
    ''' and CurrentUser through a new AuthenticationManager, and any exception goes back to the
    ''' caller.
    ''' </summary>
    Public Shared Sub Logout()
        Try

            Dim authManager As New WIC.Shared.Security.AuthenticationManager


            Call WIC.Common.Utilities.Logout()
            authManager.Locations = Nothing
            authManager.CurrentUser = Nothing
            authManager = Nothing

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub miUpdateRefData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUpdateRefData.Click
        If Not DisableContextMenus Then
            DisableContextMenus = True
            ' Shown modally, so the guard stays set until the dialog closes, after which it is
            ' disposed.
            Dim f2 As New frmUpdateRefData(False)
            f2.ShowDialog()
            f2.Dispose()
            DisableContextMenus = False
        End If
    End Sub

    ''' <summary>
    ''' Only WicShell events are handled; the online flag comes from the event, while the URL comes
    ''' from freshly loaded settings.
    ''' </summary>
    Public Sub StateChangeHandler(ByVal state As WIC.Messages.AppStateListener.ApplicationStateEventArgs, ByVal sessionStateEventArgs As WIC.Messages.AppStateListener.SessionStateEventArgs) Handles mListener.StateChanged

        Try
            If state.ApplicationType = WIC.Messages.AppStateListener.ApplicationTypeEnum.WicShell Then
                ' If a WicShell event did not carry WicSessionStateEventArgs, the cast would throw
                ' and the catch would show the message.
                Dim wicState As WIC.Messages.AppStateListener.WicSessionStateEventArgs = CType(CObj(state), WIC.Messages.AppStateListener.WicSessionStateEventArgs)

                If mAuthenticationManager.CurrentUser IsNot Nothing Then
                    ' Show information about the current user
                    Dim txtStatus As New System.Text.StringBuilder
                    With txtStatus
                        .Append("User: " & _
                          mAuthenticationManager.CurrentUser.Name & vbCrLf)
                        mSettings = SessionSettings.Load()

                        If wicState.IsOnline Then
                            .Append("Online (" & mSettings.WicServicesURL & ")")
                        Else
                            .Append("Offline")
                        End If
                    End With

                    ' Truncate the string if it is longer than 63 characters because IcoNotify has a character 
                    ' limit of 63 characters.
                    ' http://support.microsoft.com/default.aspx?kbid=306518
                    If txtStatus.Length > 63 Then txtStatus.Length = 63

                    niSessionManager.Text = txtStatus.ToString
                    Refresh()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub miResetLRD_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles miResetLRD.Click
        If Not DisableContextMenus Then
            DisableContextMenus = True
            Dim f2 As New frmUpdateRefData(True)
            f2.ShowDialog()
            f2.Dispose()
            DisableContextMenus = False
        End If
    End Sub


    Private Sub SessionTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SessionTimer.Tick
        Try
            If mSecuritySettings IsNot Nothing AndAlso mSecuritySettings.Count > 0 Then
                ' With a 20-minute timeout the reminder appears once DateDiff counts 20 or more
                ' minutes since the timeout file was last written.
                If DateDiff(DateInterval.Minute, File.GetLastWriteTime(Me.mTimeoutFileName), Now()) > mSecuritySettings(0).UserSessionTimeoutMinutes - 1 Then

                    ' Stopped while the modal reminder is open so that further ticks cannot stack
                    ' another reminder.
                    SessionTimer.Stop()
                    Dim frmTimeOutReminder As New frmTimeOutReminder

                    ' Cancel comes from the Log Off button or the countdown reaching zero; OK
                    ' comes from Continue, which rewrites the timeout file so later ticks measure
                    ' from that moment.
                    If frmTimeOutReminder.ShowDialog() = DialogResult.Cancel Then
                        Logoff(True)
                    Else
                        frmTimeOutReminder.Dispose()
                        SessionTimer.Start()
                    End If
                End If
            Else
                ' Logged on every tick that runs without settings.
                Logger.Write("Did not load security settings since it does not exist")

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MIMETOTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIMETOTimer.Tick
        Try
            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() Then
                ' This relative path is resolved against the current working directory, unlike the
                ' timeout file, which is located beside the assembly.
                If mAuthenticationManager.CurrentUser IsNot Nothing AndAlso mSettings IsNot Nothing AndAlso File.GetLastWriteTime("SessionSettings.xml") > mSettings.LastLoadedAt Then           ' if the file was updated after it was last loaded...
                    ' The tooltip is rebuilt only when the file is newer than the last load, and
                    ' it is truncated to 63 characters like the other status text.
                    mSettings = SessionSettings.Load(True)                          ' force a reload of the sessionSettings file.
                    Dim txtStatus As New System.Text.StringBuilder
                    With txtStatus
                        .Append("User: " & mAuthenticationManager.CurrentUser.Name & vbCrLf)
                        If mSettings.IsOnLine Then
                            .Append("Online (" & mSettings.WicServicesURL & ")")
                        Else
                            .Append("Offline")
                        End If
                    End With

                    If txtStatus.Length > 63 Then txtStatus.Length = 63
                    niSessionManager.Text = txtStatus.ToString
                    Refresh()

                    ' Stamping the load time prevents the same file write from triggering another
                    ' reload on the next 2-second tick.
                    mSettings.LastLoadedAt = Now()
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
