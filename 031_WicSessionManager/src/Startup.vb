' Runs the startup sequence of the session manager process: it stops early if another copy is
' running or a logoff argument is given, otherwise it signs the user on, checks for software and
' reference data updates, and finally runs the main form. Progress and the final result are
' reported through SendProgress and SendResponse, which tag each message with the executable's
' name minus ".exe". The nested PasswordResetAtStartup class holds one reset type chosen after a
' successful login, and every prompt, cancel message and loop decision is derived from it.
' Shutdown for logoff goes through Logout and CloseAllApps, which close then kill other
' executables in the base directory.
Imports System.IO
Imports System.Text
Imports System.Runtime.Remoting
Imports WIC.Messages.ApplicationLoader
Imports WIC.Patterns
Imports WIC.Common
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.Updater
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS
Imports WIC.Windows.Security
Imports WIC.Windows.Common
Imports MemoryMappedCache
Imports System.Web.Services.Protocols

Public Class Startup

#Region " Constants "
    ''' <summary>
    ''' Used both for the auto-login argument test and, with ".exe" removed, as the sender name in
    ''' every loader message and in the "already running" text.
    ''' </summary>
    Private Const SessionManagerClient As String = "WicSessionManager.exe"
#End Region

#Region "Variables from the mmc"
    ''' <summary>
    ''' Shared so the memory mapped cache created in Main stays referenced for the life of the
    ''' process.
    ''' </summary>
    Private Shared objCache As Cache
#End Region

#Region " Private Members "
    ''' <summary>
    ''' Compared with the security setting's PwdDefaultType: "U" builds the default password per
    ''' user, "G" takes one global reset value.
    ''' </summary>
    Private Const PwdUserSpecific As String = "U"
    Private Const PwdGlobal As String = "G"
#End Region

#Region " Declarations "
    ''' <summary>
    ''' Holds the single reset type chosen after login and turns it into prompts, cancel prompts,
    ''' exception text and loop decisions, so callers only set ResetType (and PasswordExpireDays for
    ''' the about-to-expire case).
    ''' </summary>
    Private Class PasswordResetAtStartup

        Public Sub New()

        End Sub
        ''' <summary>
        ''' Undefined means no reset is needed; any other value makes PasswordNeedsReset True and
        ''' selects the wording and behaviour of every member below.
        ''' </summary>
        Enum EnumResetType
            Undefined = 0
            SystemDefaultPassword = 1
            PwdChangeNextLogin = 2
            PwdAboutToExpire = 3
            PwdExpired = 4
        End Enum

        'utility properties available to callers
        Public ReadOnly Property PasswordNeedsReset() As Boolean
            Get
                ' For Undefined the property returns Nothing, which as a Boolean is False.
                If Me.ResetType <> EnumResetType.Undefined Then
                    Return True
                Else
                    Return Nothing
                End If
            End Get
        End Property

        'utility routine available to callers
        Public Function ShowPasswordMessageAndContinue() As Boolean

            ' Defaults to False, so No, None or any result other than OK and Yes means the caller
            ' should not open the password change dialog.
            Dim bRetValue As Boolean
            Select Case MsgBox1()
                'messageboximage button picked by user...what happens next?
                Case DialogResult.OK, DialogResult.Yes
                    bRetValue = True
            End Select

            Return bRetValue

        End Function

        'make available to caller if for some reason caller has to call MsgBox1 separately
        'and then call OnCancelMsgBox only under certain circumstances
        Private mMessage As String = ""
        ''' <summary>
        ''' Only the about-to-expire case offers Yes/No, with No as the default button, so pressing
        ''' Enter declines; the forced cases show OK only, so ShowPasswordMessageAndContinue returns
        ''' True for them. Undefined returns None without showing anything.
        ''' </summary>
        Public Function MsgBox1() As DialogResult
            Select Case Me.ResetType
                Case EnumResetType.SystemDefaultPassword
                    Return MessageBox.Show(
                        "You have just logged in with the system default password. " & _
                        "You must change your password now to continue.", _
                        "Login", MessageBoxButtons.OK)
                Case EnumResetType.PwdChangeNextLogin
                    Return MessageBox.Show("You must change your password to continue your login.",
                        "Login", MessageBoxButtons.OK)

                Case EnumResetType.PwdAboutToExpire
                    ' The day count comes from PasswordExpireDays, so it must be set before this
                    ' is called; for example 4 gives "Your password will expire in 4 day(s)."
                    Return MessageBox.Show(String.Format(
                                            "Your password will expire in {0} day(s). Do you want to change it now?",
                                            Me.PasswordExpireDays),
                        "Login", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
                Case EnumResetType.PwdExpired
                    Return MessageBox.Show(
                        "Your password has expired. You must change it to continue your login.",
                        "Login", MessageBoxButtons.OK)

                Case Else
                    Return DialogResult.None

            End Select

        End Function

        'make available to caller to use in a catch clause when user hits cancel from change password dialog
        Public Function OnCancelMsgBox() As DialogResult
            ' Never assigned, so the Else branch returns the default DialogResult value, None.
            Dim dlgResult As DialogResult
            Select Case Me.ResetType
                Case EnumResetType.SystemDefaultPassword
                    Return MessageBox.Show("You must change your password to login. " & _
                        "Press Yes to change it, No to exit.", _
                        "Login", MessageBoxButtons.YesNo)
                Case EnumResetType.PwdChangeNextLogin
                    Return MessageBox.Show("You must change your password to continue your login. " & _
                        "Press Yes to change it, No to exit.", _
                        "Login", MessageBoxButtons.YesNo)
                ' A user who cancels an optional change is not asked again; together with
                ' LoopOnCancelButton returning False this lets the login go on.
                Case EnumResetType.PwdAboutToExpire
                    ' Do nothing.
                    Return DialogResult.None
                Case EnumResetType.PwdExpired
                    Return MessageBox.Show("You must change your password to login. " & _
                        "Press Yes to change it, No to exit.", _
                        "Login", MessageBoxButtons.YesNo)
                Case Else
                    Return dlgResult
            End Select
        End Function

        'make available to caller to use in a catch clause when user hits cancel from change password dialog
        'NOTE: Calling routine should throw exception only on cancel value when this routine
        'returns a value
        Public ReadOnly Property ExceptionMessageOnCancel() As String
            Get
                ' Only the text differs per type; the caller decides whether to throw, which in
                ' Main happens when OnCancelMsgBox returns No.
                Select Case Me.ResetType
                    Case EnumResetType.SystemDefaultPassword
                        Return "Password was not successfully changed."
                    Case EnumResetType.PwdChangeNextLogin
                        Return "Password has not been successfully changed."
                    Case EnumResetType.PwdAboutToExpire
                        Return "Password has not been successfully changed."
                    Case EnumResetType.PwdExpired
                        Return "Password has expired and has not been successfully changed."
                    Case Else
                        Return "Password was not successfully changed."
                End Select
            End Get
        End Property

        'Shows whether the caller should ask again when the user cancels the password change.
        'Strictly based on the reset type and nothing else.
        Public ReadOnly Property LoopOnCancelButton() As Boolean
            Get
                ' True for the three forced types, so Main keeps reopening the change dialog until
                ' the user succeeds or answers No; False for about-to-expire and Undefined ends
                ' the retry loop.
                Select Case Me.ResetType
                    Case EnumResetType.SystemDefaultPassword
                        Return True
                    Case EnumResetType.PwdChangeNextLogin
                        Return True
                    Case EnumResetType.PwdAboutToExpire
                        Return False
                    Case EnumResetType.PwdExpired
                        Return True
                    Case Else
                        Return False
                End Select
            End Get
        End Property

        Private mResetType As EnumResetType = EnumResetType.Undefined
        Public Property ResetType() As EnumResetType
            Get
                Return Me.mResetType
            End Get
            Set(ByVal Value As EnumResetType)
                Me.mResetType = Value
            End Set
        End Property

        'Shows whether you need to warn if the user cancels the password change. If user cancels the password change, 
        'the user is logged off.
        Public ReadOnly Property WarnIfCancelingPasswordChange() As Boolean
            Get
                ' No Case Else, so Undefined falls out of the Select and returns the Boolean
                ' default, False.
                Select Case Me.ResetType
                    Case EnumResetType.SystemDefaultPassword
                        Return True
                    Case EnumResetType.PwdChangeNextLogin
                        Return True
                    Case EnumResetType.PwdAboutToExpire
                        Return False
                    Case EnumResetType.PwdExpired
                        Return True
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Only read by MsgBox1 for PwdAboutToExpire; Main sets it only in that case, so it stays 0
        ''' otherwise.
        ''' </summary>
        Private mPasswordExpireDays As Integer = 0
        Public Property PasswordExpireDays() As Integer
            Get
                Return Me.mPasswordExpireDays
            End Get
            Set(ByVal Value As Integer)
                Me.mPasswordExpireDays = Value
            End Set
        End Property

    End Class
#End Region

#Region " Current Process Functions "
    ''' <summary>
    ''' Configure the remoting service.
    ''' </summary>
    Private Shared Sub ConfigureRemoting()
        ' Loads the remoting setup from this process's own configuration file; False passes
        ' ensureSecurity as off, and any failure is rethrown so Main's outer handlers report it.
        Try
            ' Setup the remoting configuration.
            RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Shared Sub SendResponse(ByVal loadResult As ApplicationLoadResult)
        ' The sender name is "WicSessionManager"; the result is the only payload besides that
        ' name.
        Dim applicationLoaderMessage As New ApplicationLoaderMessage(SessionManagerClient.Replace(".exe", ""), loadResult)
        Dim subject As New ApplicationLoaderSubject
        ' A failed send is swallowed, so a missing or unreachable listener never stops the login
        ' sequence.
        Try
            subject.SendMessage(applicationLoaderMessage)
        Catch ex As Exception
            Dim message As String = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Same channel as SendResponse but carries a progress value; throughout Main the first number
    ''' rises from 2 to 7 while the second stays 7.
    ''' </summary>
    Private Shared Sub SendProgress(ByVal progress As ApplicationLoadProgress)
        Dim applicationLoaderMessage As New ApplicationLoaderMessage(SessionManagerClient.Replace(".exe", ""), progress)
        Dim subject As New ApplicationLoaderSubject
        Try
            subject.SendMessage(applicationLoaderMessage)
        Catch ex As Exception
            Dim message As String = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Counts processes with this process's name, and the count includes the current process, so 1
    ''' means no other copy is running.
    ''' </summary>
    Private Shared Function CheckApplicationInstance() As Integer
        Dim processes As Process()
        processes = WIC.Common.Utilities.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
        Return processes.Length
    End Function
    ''' <summary>
    ''' Clears Locations and CurrentUser through an AuthenticationManager instance before closing
    ''' the other executables; any failure is rethrown to Main's outer handlers.
    ''' </summary>
    Public Shared Sub Logout()
        Try
            Dim manager As New AuthenticationManager
            manager.Locations = Nothing
            manager.CurrentUser = Nothing
            manager = Nothing
            CloseAllApps()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Collects every executable name in the base directory, asks each running instance to close
    ''' its main window twice with a ten second pause between, then kills whatever is still running;
    ''' the current process is skipped at every step so this one survives.
    ''' </summary>
    Private Shared Sub CloseAllApps()
        'Assign application domain
        Dim domain As AppDomain = AppDomain.CurrentDomain
        'Get base directory in application domain
        Dim appPath As String = domain.BaseDirectory

        Dim fileName As String
        Dim fileNames As New ArrayList
        Dim searchPath As New StringBuilder
        searchPath.Append(appPath.ToString)
        searchPath.Append("\*.exe")
        ' Dir with a pattern returns the first match and Dir with no argument the next, ending
        ' with an empty string, which ends the loop below.
        fileName = Dir(searchPath.ToString)
        searchPath = Nothing
        While (fileName <> "")
            ' Strips the four characters ".exe" because process names are looked up without the
            ' extension; for example "Reports.exe" becomes "Reports".
            fileNames.Add(fileName.Remove(fileName.Length - 4, 4))
            fileName = Dir()
        End While
        For Each executableFile As String In fileNames
            CloseRunningProcesses(executableFile)
        Next
        ' The second round of close requests reaches windows that were still busy or newly shown
        ' after the first round.
        Threading.Thread.Sleep(10000)
        For Each executableFile As String In fileNames
            CloseRunningProcesses(executableFile)
        Next

        ' Anything left after two polite close requests is killed outright.
        For Each executableFile As String In fileNames
            Dim currentProcess As Process = Process.GetCurrentProcess
            Dim processes As Process() = WIC.Common.Utilities.GetProcessesByName(executableFile)
            If processes.Length > 0 Then
                For Each proc As Process In processes
                    If currentProcess.Id <> proc.Id Then proc.Kill()
                Next
            End If
            processes = Nothing
            currentProcess = Nothing
        Next
        domain = Nothing
        appPath = Nothing
        fileNames = Nothing
    End Sub
    ''' <summary>
    ''' CloseMainWindow only posts a close request to the window, so processes that ignore it or
    ''' have no window keep running until the kill pass in CloseAllApps.
    ''' </summary>
    Private Shared Sub CloseRunningProcesses(ByVal processName As String)
        Dim currentProcess As Process = Process.GetCurrentProcess
        Dim processes As Process() = WIC.Common.Utilities.GetProcessesByName(processName)
        If processes.Length > 0 Then
            For Each proc As Process In processes
                If currentProcess.Id <> proc.Id Then proc.CloseMainWindow()
            Next
        End If
        processes = Nothing
        currentProcess = Nothing
    End Sub

#End Region

#Region " Main "
    ''' <summary>
    ''' STAThread is needed because the login, update and main forms are Windows Forms running on
    ''' this thread. Every exception, including the password-change cancel, reaches the handlers at
    ''' the end, which report Failed and exit.
    ''' </summary>
    <STAThread()> Public Shared Sub Main(ByVal args As String())
        Try

            ' Called before anything else so the run mode is set before logging, caching or data
            ' access begins.
            modDBHelper.SetSpriritRunMode()
            'Lets log all the activites in the Wic log file
            WIC.Common.Logger.Write("At start of WicSessionManager")

            ' Enable Visual Styles Globally for the Application.
            Application.EnableVisualStyles()

            'Create a memory mapped cache
            objCache = New Cache("SpiritCache")
            'Insert some data into the cache

            objCache.Assign("test", "value1")

            ' Only assigned below and never read afterwards; the responses actually sent are
            ' passed to SendResponse directly.
            Dim loadResult As ApplicationLoadResult = ApplicationLoadResult.Failed

            Dim result As LoginResult = Nothing
            Dim isAuthenticated As Boolean = False

            Dim authManager As New AuthenticationManager

            ' A "logoff" first argument closes the session's executables and ends this process
            ' without opening any UI.
            If CheckApplicationInstance() >= 1 AndAlso args.Length > 0 AndAlso args(0) = "logoff" Then
                Logout()
                Exit Sub
            End If

            ' Only the first copy signs on; a second copy falls to the Else branch and reports
            ' Ignored.
            If CheckApplicationInstance() <= 1 Then
                Try
                    'If LoginAutomatically logs the user in, the login form is bypassed.
                    'If LoginAutomatically fails to log the user in, then this code IS run.

                    'initialize security settings variables
                    Dim failedAttempts As Integer = 0
                    Dim minutesLocked As Integer = 0

                    'declare variables
                    Dim username As String
                    Dim password As String

                    WIC.Common.Logger.Write("WicSessionManager not yet running")
                    ConfigureRemoting()

                    ' The comparison is case-insensitive, so "wicsessionmanager.exe ..." also
                    ' triggers the automatic login.
                    If args.Length > 0 AndAlso args(0).ToLower.StartsWith(SessionManagerClient.ToLower) Then

                        'This is an auto-login from Spirit after a reboot
                        If args.Length < 3 Then
                            SendProgress(New ApplicationLoadProgress(7, 7, "Sign on attempt aborted."))
                            SendResponse(ApplicationLoadResult.Aborted)
                            Application.Exit()
                            ' Exit Try skips the interactive login but not the rest of Main; with
                            ' isAuthenticated still False the update checks are skipped and only
                            ' the CurrentUser test decides whether the main form runs.
                            Exit Try
                        End If

                        password = args(1)
                        username = args(2)

                        ' Arguments are passed password first, then user name, in the same order
                        ' they were read from the command line.
                        result = ApplicationManager.LoginAutomatically(password, username)

                        If result.ResultType = LoginResultType.Success Then
                            isAuthenticated = True
                        Else
                            SendProgress(New ApplicationLoadProgress(7, 7, "Sign on attempt failed."))
                            SendResponse(ApplicationLoadResult.Aborted)
                            Application.Exit()
                        End If
                        ' Reached on success or failure alike; on success isAuthenticated lets the
                        ' update checks and the main form run.
                        Exit Try
                    End If

                    'Lets check if user has already logged before, check for current user value in Authentication manager
                    If authManager.CurrentUser Is Nothing Then
                        WIC.Common.Logger.Write("AuthenticationManager.CurrentUser Is Nothing")
                        Dim rules As New WIC.LocalCache.BusinessRules
                        Dim appManager As New ApplicationManager

                        ' Initialize variables.
                        Dim transportKey As String = ""
                        Dim encryptionKey As String = ""
                        Dim cryptoSP As New CryptographicProvider 'Encryption/decryption key provider

                        ' Fills both keys by reference; they are used later to encrypt the service
                        ' account password sent to the security web service.
                        WIC.Common.Utilities.GetParts(transportKey, encryptionKey)

                        'Get the user level settings.  We have to set this so that we
                        'will call the correct server for user validation.
                        Dim settings As SessionSettings = WIC.Common.SessionSettings.Load()

                        WIC.Common.Logger.Write("Checking if GetIsLogonOnlyValidExternally()")
                        ' When logon is only valid externally, the session is online and the
                        ' external server answers, login is blocked: the user is shown the
                        ' external site and the process exits.
                        If WIC.LocalCache.BusinessRules.GetIsLogonOnlyValidExternally AndAlso settings.IsOnLine Then
                            Dim spiritPassword As String
                            Dim spiritUser As String
                            spiritPassword = "SPIRIT"
                            spiritUser = "SPIRIT"
                            If (appManager.IsExternalServerAvailable(spiritPassword, spiritUser)) Then
                                ' Show External Web-site if available and Abort Login
                                Dim frm As New frmAbortedLogin
                                frm.Link = settings.ExternalWebsite
                                frm.ShowDialog()
                                SendProgress(New ApplicationLoadProgress(7, 7, "Sign on attempt aborted."))
                                SendResponse(ApplicationLoadResult.Aborted)
                                Global.System.Windows.Forms.Application.Exit()
                                Exit Sub    'Exit so the user can't login
                            End If
                        End If

                        ' Must run before the clinic-mode test below, which reads the mode set
                        ' from the arguments.
                        WIC.Common.Utilities.SetApplicationMode(args)

                        WIC.Common.Logger.Write("BusinessRules.TheStateUsesLocalMIMETOServers = " & _
                                 WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers.ToString)


                        ' Only clinics in a state using local MIMETO servers consult the local
                        ' database; every other case, and every failure in the Try below, ends
                        ' with IsOnLine True.
                        If WIC.Common.Utilities.ApplicationModeIsClinic _
                                AndAlso WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers _
                                Then
                            'The state is using the local server system
                            'Now check that we can connect to the local MIMETO server and get our
                            'offline information
                            Try
                                WIC.Common.Logger.Write("Getting connected to the Local MIMETO Server")

                                Dim systemDB As DBHelper = Nothing
                                Dim localDBConnectionStatus As WIC.Common.Utilities.LocalDBConnectionStatus
                                localDBConnectionStatus = WIC.Common.Utilities.GetConnectionToLocalDB(systemDB)
                                If localDBConnectionStatus = WIC.Common.Utilities.LocalDBConnectionStatus.Success Then
                                    WIC.Common.Logger.Write("LocalDBConnectionStatus=Success")
                                    Dim conn As SqlConnection = systemDB.DatabaseConnection
                                    WIC.Common.Logger.Write("Checking if there are any offline clinics on the Local MIMETO Server")
                                    If Not conn Is Nothing _
                                        AndAlso conn.State = ConnectionState.Open _
                                        Then
                                        ' Any row flagged offline makes the session run offline;
                                        ' for example a count of 2 sets IsOnLine False, a count of
                                        ' 0 sets it True.
                                        Dim cmd As New SqlCommand("SELECT COUNT(*) " _
                                            & "FROM OfflineClinicFlag " _
                                            & "WHERE IsOffline = '1'", conn)
                                        Dim usingAsOfflineClinic As Boolean = False
                                        If CInt(cmd.ExecuteScalar) > 0 Then
                                            'We found a record in the OfflineClinicFlag table
                                            settings.IsOnLine = False
                                        Else
                                            'There are no offline clinics, so we can go online
                                            settings.IsOnLine = True
                                        End If
                                    Else
                                        settings.IsOnLine = True
                                    End If
                                ElseIf localDBConnectionStatus = WIC.Common.Utilities.LocalDBConnectionStatus.NoServerName Then
                                    'The clinic does not have a local MIMETO server running
                                    WIC.Common.Logger.Write("LocalDBConnectionStatus=NoServerName")
                                    settings.IsOnLine = True
                                Else
                                    'We could not connect to the local MIMETO server
                                    WIC.Common.Logger.Write("Could not connect to the Local MIMETO Server")
                                    ' Thrown only to reach the Catch below, which logs the failure
                                    ' and falls back to online mode.
                                    Throw New Exception("Could not connect to the Local MIMETO Server")
                                End If
                            Catch ex As Exception
                                WIC.Common.Logger.Write("Exception connecting to the Local MIMETO Server")
                                settings.IsOnLine = True
                            End Try
                        Else
                            settings.IsOnLine = True
                        End If

                        WIC.Common.Logger.Write("Settings.IsOnLine = " & settings.IsOnLine.ToString)
                        ' Saved before the ping and security calls so later loads of the settings
                        ' see the mode just chosen.
                        settings.Save()

                        Dim cancelLogin As Boolean = False
                        Dim canReachWebServer As Boolean

                        'PING TO SEE IF WE'RE ALREADY OFFLINE OR OTHERWISE
                        canReachWebServer = WIC.ServiceAgents.Instance.SystemServicesAgent().PingWebService
                        WIC.Common.Logger.Write("CanReachWebServer = " & canReachWebServer.ToString)

                        ' Login is cancelled only when the central server is unreachable, the
                        ' state uses local servers and no local connection is available;
                        ' cancelLogin True stops the login loop before its first prompt.
                        If Not canReachWebServer _
                                    AndAlso WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers _
                                    AndAlso WIC.Utilities.SystemManager.GetConnectionToLocalDB Is Nothing _
                                    Then
                            WIC.Common.Logger.Write("Connection to the state central server has been lost and the local MIMETO server is not available")
                            MsgBox("Connection to the state central server has been lost and the local MIMETO server is not available." & vbCrLf _
                                & "Please wait and try again later.", MsgBoxStyle.Information, "Login")
                            cancelLogin = True
                            WIC.Common.Logger.Write("Server is not available")
                            SendProgress(New ApplicationLoadProgress(7, 7, "Server is not available.  Logging out..."))
                            SendResponse(ApplicationLoadResult.Failed)
                        End If

                        Dim secSettings As New WIC.Common.SecuritySettings
                        Dim secSetting As New WIC.Common.SecuritySetting
                        'Change to offline or online mode, local vs remote
                        Dim service As New WIC.ServiceAgents.SecurityServices.SecurityServices()

                        ' Online, the settings come from the security web service called with the
                        ' fixed service account; offline, they are read locally through
                        ' SecurityManager.
                        If settings.IsOnLine Then
                            Dim systemUser As New WIC.Security.User
                            systemUser.UserId = "batchuser"
                            systemUser.Password = cryptoSP.Encrypt("<BATCH_USER_PASSWORD>", transportKey, encryptionKey)
                            ' Keeps the service's own file name but moves it under the configured
                            ' services base; for example a URL ending in "SecurityServices.asmx"
                            ' becomes WicServicesURL combined with "SecurityServices.asmx".
                            service.Url = Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(service.Url))
                            service.PreAuthenticate = True
                            ' A timeout of -1 makes the web service call wait indefinitely.
                            service.Timeout = -1
                            service.Credentials = WIC.Security.CredentialProvider.GetCredentials(systemUser)

                            Try
                                Dim xmlString As String = service.GetSecuritySettings()
                                Dim xmlTranslator As New Translator
                                'Security settings come back as a collection, not as a string.
                                xmlTranslator.fromXML(xmlString, CType(secSettings, DRALENIA.BPDS.BusinessObjectCollection))
                                xmlTranslator = Nothing
                            Catch e As Exception
                                WIC.Common.Logger.Write("Cannot hit the web server to get the security settings")
                            End Try
                        Else
                            Dim manager As New WIC.Security.SecurityManager
                            secSettings = manager.GetSecuritySettings()
                        End If

                        ' Only the first setting in the collection is used; it supplies the
                        ' lockout limit and duration.
                        If (secSettings IsNot Nothing) AndAlso (secSettings.Count > 0) Then
                            secSetting = secSettings(0)
                            failedAttempts = secSetting.LockoutAfterAttempts
                            minutesLocked = secSetting.LockoutMinutes
                        Else
                            secSetting = Nothing
                        End If


                        ' This code is only executed when WIC is opened for the first time. 
                        ' If the app tries to close and open but the user is already logged on (thus current user not 
                        ' equal nothing), then this code is skipped. We don't ask for the username and
                        ' password again, we just reopen Spirit.

                        Dim loginProfile As New WIC.Security.UserProfile

                        Dim numberOfLoginAttempts As Integer = 0
                        Dim origUserId As String = String.Empty
                        ' Repeats while attempts remain, or without limit when the limit is below
                        ' 1 or no setting was loaded, until a login succeeds or is cancelled. With
                        ' failedAttempts 3, three wrong passwords for the same user ID end the
                        ' loop and trigger the lockout block after it.
                        Do While ((numberOfLoginAttempts < failedAttempts) Or (failedAttempts < 1) _
                            Or (secSetting Is Nothing)) And Not isAuthenticated And Not cancelLogin

                            WIC.Common.Logger.Write("Prompting for sign on information")
                            SendProgress(New ApplicationLoadProgress(2, 7, "Prompting for sign on information..."))
                            Dim loginForm As New WIC.Windows.Security.frmLogin(args)
                            ' The form is given the current count and limit, presumably to show
                            ' them; the count itself is kept and compared only in this method.
                            loginForm.NumberOfAttempts = numberOfLoginAttempts
                            loginForm.NumberOfAttemptsAllowed = failedAttempts

                            If loginForm.ShowDialog() = DialogResult.OK Then
                                WIC.Common.Logger.Write("Attempting to sign on")
                                SendProgress(New ApplicationLoadProgress(3, 7, "Attempting to sign on..."))


                                ' Typing a different user ID starts the count again, so the limit
                                ' applies per user ID, not per session.
                                If (loginForm.UserId.Trim <> origUserId) Then
                                    numberOfLoginAttempts = 0
                                    origUserId = loginForm.UserId.Trim
                                End If

                                ' Cleared so role entries from a previous attempt's profile are
                                ' not kept when the profile is reloaded into the same object.
                                loginProfile.UserLocationRoleListItems.Clear()

                                If settings.IsOnLine = True Then
                                    ' Online, the profile comes from the security web service
                                    ' under the service account credentials set earlier, before
                                    ' the user's own password has been checked.
                                    Dim lUserResults As String = service.GetUserProfile(loginForm.UserId.Trim)

                                    'Get the user profile information from the returned xml
                                    Dim xmlTranslator As New Translator
                                    xmlTranslator.fromXML(lUserResults, CType(loginProfile, DRALENIA.BPDS.BusinessObject))
                                    xmlTranslator = Nothing
                                Else
                                    'Bypassing the webservice calls and interacting directly with the Security Agent
                                    Dim manager As New WIC.Security.SecurityManager
                                    loginProfile = manager.GetUserProfile(loginForm.UserId.Trim)
                                End If

                                ' A locked-out account gets a message only; no login is tried and
                                ' the attempt count is not increased, so the form is shown again.
                                If loginProfile.IsLockedOut = True Then
                                    If minutesLocked > 0 Then
                                        ' Only the wording changes: "1 minute" for exactly one
                                        ' minute left, "minutes" otherwise.
                                        If loginProfile.LockedOutMinutesLeft = 1 Then
                                            MessageBox.Show("The account for the entered User ID has been locked out. " & _
                                                "Please contact the Help Desk for a password reset, or wait " & loginProfile.LockedOutMinutesLeft & _
                                                " minute until the lockout period has elapsed.", _
                                                "Login", MessageBoxButtons.OK)
                                        Else
                                            MessageBox.Show("The account for the entered User ID has been locked out. " & _
                                                "Please contact the Help Desk for a password reset, or wait " & loginProfile.LockedOutMinutesLeft & _
                                                " minutes until the lockout period has elapsed.", _
                                                "Login", MessageBoxButtons.OK)
                                        End If
                                    Else
                                        MessageBox.Show("The account for the entered User ID has been locked out. " & _
                                            "Please contact the Help Desk for a password reset, or wait until the lockout period has elapsed.", _
                                            "Login", MessageBoxButtons.OK)
                                    End If
                                Else

                                    ' Only reached for accounts that are not locked out; the
                                    ' result type picks the success path, a counted or uncounted
                                    ' failure message, or an exception.
                                    result = ApplicationManager.Login(loginForm.UserId, loginForm.Password)


                                    If result.ResultType = LoginResultType.Success Then
                                        WIC.Common.Logger.Write("TheStateUsesLocalMIMETOServers:" & WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers)
                                        ' Any required database update runs right after a
                                        ' successful login, before the password checks.
                                        If (appManager.IsNewDatabaseUpdateRequired) Then
                                            WIC.Common.Logger.Write("Starting ApplicationManager.ExecuteDatabaseUpdate")
                                            appManager.ExecuteDatabaseUpdate()
                                        End If


                                        isAuthenticated = True
                                        numberOfLoginAttempts = 0
                                        WIC.Common.Logger.Write("Sign on attempt successful")
                                        SendProgress(New ApplicationLoadProgress(4, 7, "Sign on attempt successful."))
                                        '***pw reset for expired, about to expire***
                                        Dim thisUserProfile As New WIC.Security.UserProfile
                                        thisUserProfile = loginProfile
                                        Dim strPasswordDefaultValue As String = ""
                                        Dim intPwdExpiresAfterDays As Integer = 0

                                        ' The default password is built from the loaded security
                                        ' setting when there is one, otherwise from the local
                                        ' business rules.
                                        If secSetting IsNot Nothing Then
                                            Select Case secSetting.PwdDefaultType
                                                Case PwdUserSpecific
                                                    ' Build the default password from the user's initials
                                                    ' and the default variable.
                                                    If Not (thisUserProfile Is Nothing) Then
                                                        ' The default is the first letters of the first and
                                                        ' last names, the user's default variable and "##";
                                                        ' for example "Ab", "Cd" and "7" give "AC7##".
                                                        strPasswordDefaultValue = (Mid(thisUserProfile.FirstName, 1, 1) + Mid(thisUserProfile.LastName, 1, 1)) + thisUserProfile.PwdDefaultVariable + "##"
                                                    End If

                                                Case PwdGlobal
                                                    strPasswordDefaultValue = secSetting.PwdResetValue
                                            End Select

                                            intPwdExpiresAfterDays = secSetting.PwdExpiresAfterDays
                                        Else
                                            ' If no Security Setting, check AppSettings or Business Rules table for PasswordResetValue and PasswordDays
                                            strPasswordDefaultValue = WIC.LocalCache.BusinessRules.GetPasswordResetValue()
                                            intPwdExpiresAfterDays = WIC.LocalCache.BusinessRules.GetPasswordDaysValue()
                                        End If


                                        WIC.Common.Logger.Write("BEGIN TESTING IF PASSWORD NEEDS RESET")


                                        Dim oPasswordResetAtStartup As New PasswordResetAtStartup
                                        ' The checks run in order and the first match wins: a
                                        ' default password, then the change-next-login flag, then
                                        ' expiry, which is checked only when the profile expires
                                        ' and the expiry period is above 0.
                                        If (strPasswordDefaultValue <> "") AndAlso (loginForm.Password.Trim = strPasswordDefaultValue.Trim) Then
                                            ' User must change password. Password is the System Default Password.
                                            oPasswordResetAtStartup.ResetType = PasswordResetAtStartup.EnumResetType.SystemDefaultPassword
                                        ElseIf (thisUserProfile.PwdChangeNextLogin = True) Then
                                            ' User must change password. Change Password Next Login flag is true.

                                            oPasswordResetAtStartup.ResetType = PasswordResetAtStartup.EnumResetType.PwdChangeNextLogin
                                        ElseIf (thisUserProfile.PwdExpires = True) AndAlso (intPwdExpiresAfterDays > 0) Then
                                            Dim intDaysUntilPasswordMustBeChanged As Integer = _
                                                appManager.DaysUntilUserMustChangePassword(loginForm.UserId, intPwdExpiresAfterDays)

                                            ' User must change password if about to expire or already expired.
                                            ' 10 days or less until the password expires is the warning on about to expire
                                            If intDaysUntilPasswordMustBeChanged <= 10 Then
                                                If intDaysUntilPasswordMustBeChanged > 0 Then
                                                    ' Password about to expire
                                                    oPasswordResetAtStartup.ResetType = PasswordResetAtStartup.EnumResetType.PwdAboutToExpire
                                                    oPasswordResetAtStartup.PasswordExpireDays = intDaysUntilPasswordMustBeChanged
                                                Else
                                                    ' Password expires <= 0 days. Password has expired.
                                                    oPasswordResetAtStartup.ResetType = PasswordResetAtStartup.EnumResetType.PwdExpired

                                                End If
                                            End If
                                        End If
                                        WIC.Common.Logger.Write("oPasswordResetAtStartup.PasswordNeedsReset=" & oPasswordResetAtStartup.PasswordNeedsReset)


                                        '***password reset call***
                                        If oPasswordResetAtStartup.PasswordNeedsReset Then
                                            ' The forced types always return True here; the
                                            ' about-to-expire case opens the change dialog only
                                            ' when the user answers Yes.
                                            If oPasswordResetAtStartup.ShowPasswordMessageAndContinue Then
                                                Dim oPasswordChanger As New WIC.Windows.Common.PasswordChanger
                                                oPasswordChanger.ResetPwdChangeNextLogin = True
                                                'If the user is forced to change the password,
                                                'loop until the password is changed
                                                While (True)
                                                    WIC.Common.Logger.Write("Running oPasswordChanger.ChangePassword_Click...")
                                                    oPasswordChanger.ChangePassword(Nothing)
                                                    If oPasswordChanger.LastDialogResult = DialogResult.OK Then
                                                        ' Exit Do leaves the enclosing login loop, not only
                                                        ' this While, skipping the rest of this iteration;
                                                        ' the login has already been marked successful
                                                        ' above.
                                                        Exit Do
                                                    Else
                                                        If oPasswordResetAtStartup.LoopOnCancelButton Then
                                                            If oPasswordResetAtStartup.OnCancelMsgBox() = DialogResult.No Then
                                                                WIC.Common.Logger.Write("Throwing EX oPasswordResetAtStartup.ExceptionMessageOnCancel:" & oPasswordResetAtStartup.ExceptionMessageOnCancel)
                                                                ' Caught by the enclosing Try, logged and rethrown,
                                                                ' so Main's general handler reports the failure and
                                                                ' the application exits without running the main
                                                                ' form.
                                                                Throw New Exception(oPasswordResetAtStartup.ExceptionMessageOnCancel)
                                                            End If
                                                        Else
                                                            ' Only about-to-expire reaches here: cancelling the
                                                            ' optional change ends the loop and the login goes
                                                            ' on with the old password.
                                                            Exit Do
                                                        End If
                                                    End If
                                                End While
                                            End If
                                        End If 'End IF oPasswordResetAtStartup.PasswordNeedsReset Then
                                        WIC.Common.Logger.Write("END TESTING IF PASSWORD NEEDS RESET")
                                        loadResult = ApplicationLoadResult.Successful

                                    ElseIf result.ResultType = LoginResultType.ServerError Or _
                                  result.ResultType = LoginResultType.InvalidUserNameOrPassword Or _
                                  result.ResultType = LoginResultType.TimeoutException Then

                                        ' Change the message from an alert to something a little friendlier
                                        Select Case result.ResultType
                                            Case LoginResultType.ServerError
                                                MessageBox.Show("The system could not log you on.  Please try again.", _
                                                    "Login", MessageBoxButtons.OK)
                                            Case LoginResultType.InvalidUserNameOrPassword
                                                ' Only InvalidUserNameOrPassword counts toward the
                                                ' lockout; server errors and timeouts show a message
                                                ' but leave the count unchanged. With the limit 3,
                                                ' the message appears for attempts 1 to 3 and the
                                                ' third one then ends the loop.
                                                If (failedAttempts < 1) Or (numberOfLoginAttempts + 1 <= failedAttempts) Then
                                                    MessageBox.Show("The User ID and/or Password are incorrect. Please try again. " & _
                                                        "Please remember the password is case sensitive.", _
                                                        "Login", MessageBoxButtons.OK)
                                                End If
                                                numberOfLoginAttempts += 1
                                            Case Else
                                                MessageBox.Show("The system could not log you on. Please try again.", _
                                                    "Login", MessageBoxButtons.OK)
                                        End Select

                                        isAuthenticated = False
                                    Else
                                        ' WebException and NullReferenceException are rethrown as
                                        ' they are so the matching outer handler sees their type;
                                        ' anything else is wrapped with the login message, keeping
                                        ' the original as the inner exception.
                                        If TypeOf result.Exception Is System.Net.WebException Or _
                                            TypeOf result.Exception Is System.NullReferenceException Then
                                            Throw result.Exception
                                        Else
                                            ' Not specifically handled so throw a general Exception
                                            Throw New System.Exception(result.Message, result.Exception)
                                        End If
                                    End If
                                End If
                            Else
                                ' User cancelled the login form
                                cancelLogin = True
                                ' Application.Exit only asks the message loops to stop;
                                ' cancelLogin ends the login loop, and Main then continues through
                                ' the remaining checks to its end.
                                WIC.Common.Logger.Write("Sign on attempt cancelled")
                                SendProgress(New ApplicationLoadProgress(7, 7, "Sign on attempt cancelled."))
                                SendResponse(ApplicationLoadResult.Aborted)
                                Application.Exit()
                            End If
                        Loop 'End While Loop of Login. Until Cancel, or successful login.

                        ' True only when the loop ended because the limit was reached; success,
                        ' cancel and an unlimited limit all skip the lockout.
                        If failedAttempts > 0 And numberOfLoginAttempts = failedAttempts Then
                            SendProgress(New ApplicationLoadProgress(7, 7, "Sign on attempts exceeded."))
                            ' Marks the profile as locked out and sets the lockout timestamp flag
                            ' before saving, so later logins see IsLockedOut and the minutes left.
                            loginProfile.IsLockedOut = True
                            loginProfile.SetLockedOutDtTm = True

                            'SAVE USER INFORMATION
                            If settings.IsOnLine = True Then
                                Dim xmlTranslator As New Translator
                                Dim xmlReturn As String = ""
                                'USER INFO

                                xmlTranslator.toXML(CType(loginProfile, DRALENIA.BPDS.BusinessObject), xmlReturn)
                                Dim systemUser As New WIC.Security.User
                                systemUser.UserId = "batchuser"
                                systemUser.Password = cryptoSP.Encrypt("<BATCH_USER_PASSWORD>", transportKey, encryptionKey)
                                service.Url = Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(service.Url))
                                service.PreAuthenticate = True
                                service.Timeout = -1
                                service.Credentials = WIC.Security.CredentialProvider.GetCredentials(systemUser)

                                ' The service returns the saved profile as XML, which is read back
                                ' into loginProfile.
                                xmlReturn = service.SaveUserProfile(xmlReturn)
                                xmlTranslator.fromXML(xmlReturn, CType(loginProfile, DRALENIA.BPDS.BusinessObject))
                                xmlTranslator = Nothing
                            Else

                                'SAVE USER INFORMATION
                                appManager.SaveUserProfile(loginProfile)
                                appManager = Nothing
                            End If

                            'If local timeout = 0 then do not display the minutes
                            If minutesLocked > 0 Then
                                Throw New Exception("You have reached the maximum number of invalid login attempts. " & _
                                     "Please try again in " & minutesLocked & " minutes or contact the Help Desk to have your password reset.")
                            Else
                                Throw New Exception("You have reached the maximum number of invalid login attempts. " & _
                                    "Please contact the Help Desk to have your password reset.")
                            End If
                        Else
                            appManager = Nothing
                        End If
                    End If
                Catch ex As Exception
                    WIC.Common.Logger.Write("ERROR: " & ex.Message)
                    Throw ex
                End Try
            Else
                ' A second copy reports Ignored and only reaches the CurrentUser test below before
                ' ending.
                loadResult = ApplicationLoadResult.Aborted
                SendProgress(New ApplicationLoadProgress(7, 7, SessionManagerClient.Replace(".exe", "") & " already running."))
                SendResponse(ApplicationLoadResult.Ignored)
            End If

            If isAuthenticated = True Then
                WIC.Common.Logger.Write("User is logged in")

                ' Reloads the session settings after login; the Boolean argument selects a
                ' different overload from the first load above.
                Dim settings As SessionSettings = SessionSettings.Load(True)
                WIC.Common.Logger.Write("Loaded Session Settings: Settings.EnableUpdates = " & settings.EnableUpdates.ToString)

                If settings.EnableUpdates Then
                    'Check to make sure the application is fully installed and has no remaining updates to be 
                    'downloaded.
                    Dim Proceed As Boolean
                    Proceed = True
                    ' AreClinicsOnline serves as a check that the services answer under the
                    ' signed-in user's credentials; any exception sets Proceed False and skips the
                    ' software update step, while the reference data update below still runs.
                    Try
                        WIC.Common.Logger.Write("Before calling AreClinicsOnline ")
                        Dim sysService As New WIC.ServiceAgents.SystemServices.SystemService()
                        Dim areClinicsOnlineString As String


                        sysService.Url = Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(sysService.Url))
                        sysService.PreAuthenticate = True
                        sysService.Timeout = -1

                        sysService.Credentials = WIC.Security.CredentialProvider.GetCredentials(authManager.CurrentUser)
                        areClinicsOnlineString = sysService.AreClinicsOnline("00", "00")

                        WIC.Common.Logger.Write("Checking for software updates")

                    Catch ex As Exception
                        WIC.Common.Logger.Write("Exception occured in AreClinicsOnline " & ex.Message.ToString)
                        Proceed = False
                    End Try
                    WIC.Common.Logger.Write("Proceed = " & Proceed.ToString)

                    If Proceed = True Then
                        'Check to see if the updates have been downloaded but not installed
                        WIC.Common.Logger.Write("Checking for software updates")
                        SendProgress(New ApplicationLoadProgress(4, 7, "Checking for software updates..."))
                        Dim updatesForm As New frmUpdateSoftware
                        'Set the restart path and any command line arguments
                        updatesForm.auUpdater.RestartAssemblyName = System.IO.Path.Combine _
                            (AppDomain.CurrentDomain.BaseDirectory, "WicApploader.exe")

                        Dim argsBuilder As StringBuilder
                        ' Rebuilds the original arguments, each preceded by a space, so the
                        ' restarted loader gets the same ones; for example {"a", "b"} gives " a
                        ' b". Nothing arguments are skipped.
                        If args.Length > 0 Then
                            argsBuilder = New StringBuilder()
                            For index As Integer = 0 To args.Length - 1
                                If Not args(index) Is Nothing Then
                                    argsBuilder.Append(" ")
                                    argsBuilder.Append(args(index).ToString())
                                End If
                            Next
                            updatesForm.auUpdater.RestartCommandLine = argsBuilder.ToString()
                        End If

                        updatesForm.auUpdater.ApplicationArea = "Infrastructure"
                        updatesForm.ShowDialog()
                        WIC.Common.Logger.Write("Updates to software completed")
                        SendProgress(New ApplicationLoadProgress(7, 7, "Updates to software completed."))
                        ' When updates are waiting to be installed, the application restarts
                        ' through the updater and this process exits without showing the main
                        ' form.
                        If updatesForm.RestartPending Then
                            MessageBox.Show("Application updates have been downloaded. The application will now restart.", "Updates Pending", MessageBoxButtons.OK)
                            updatesForm.auUpdater.RestartApp()
                            SendResponse(ApplicationLoadResult.Aborted)
                            Application.Exit()
                            Exit Sub
                        End If
                    End If
                End If

                WIC.Common.Logger.Write("Checking for reference data updates")
                SendProgress(New ApplicationLoadProgress(5, 7, "Checking for reference data updates..."))
                ' Runs after every successful login, whether or not software updates were enabled
                ' or checked.
                Dim refDataUpdates As New frmUpdateRefData(False)
                refDataUpdates.ShowDialog()
                WIC.Common.Logger.Write("Updates to reference data completed")
                SendProgress(New ApplicationLoadProgress(6, 7, "Updates to reference data completed."))
                ' Successful is only sent from here, after both update steps have finished.
                SendResponse(ApplicationLoadResult.Successful)

            End If
            ' Also true when a user was already signed in at startup, in which case the main form
            ' is reopened without login or updates; Application.Run blocks until that form closes.
            If Not authManager.CurrentUser Is Nothing Then
                ' ... then run Spirit
                Application.Run(New frmMain)
            End If
            authManager = Nothing
        Catch sqlEx As SqlException
            WIC.Common.Logger.Write("SQL ERROR: " & sqlEx.Message)
            ' A message containing "TIMEOUT" in any case goes to the form-level SQL handler; other
            ' SQL errors go to the general startup handler.
            If sqlEx.Message.ToUpper.Contains("TIMEOUT") Then
                WindowsFormUtilities.HandleSQLException(sqlEx, "Login")
            Else
                WIC.Common.Utilities.HandleStartupException(sqlEx, "Login")
            End If
            SendResponse(ApplicationLoadResult.Failed)
            Global.System.Windows.Forms.Application.Exit()
        Catch webEx As System.Net.WebException
            WIC.Common.Logger.Write("Web ERROR: " & webEx.Message)
            ' Messages containing "404" or "503" go to the form-level web handler; other web
            ' errors go to the general startup handler.
            If webEx.Message.ToString.IndexOf("404") >= 0 Or webEx.Message.ToString.IndexOf("503") >= 0 Then
                WindowsFormUtilities.HandleWebException(webEx, "Login")
            Else
                WIC.Common.Utilities.HandleStartupException(webEx, "Login")
            End If
            SendResponse(ApplicationLoadResult.Failed)
            Global.System.Windows.Forms.Application.Exit()
        Catch ex As Exception
            WIC.Common.Logger.Write("General ERROR: " & ex.Message)
            WIC.Common.Utilities.HandleStartupException(ex, "Login")
            SendResponse(ApplicationLoadResult.Failed)
            Global.System.Windows.Forms.Application.Exit()
        End Try
        ' Logged on every path that gets out of the Try, including the handled failures, but not
        ' after the early Exit Sub returns.
        WIC.Common.Logger.Write("Done with WicSessionManager/Startup.vb")
    End Sub
#End Region
End Class
