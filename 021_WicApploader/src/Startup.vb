Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels

Imports WIC.Common
Imports WIC.Shared.Security
Imports System.Diagnostics
Imports System.IO

Module Startup

    Private Const DataSynchClient As String = "DataSynchClient.exe"
    Private Const SessionManagerClient As String = "WicSessionManager.exe"
    Public mSplashScreen as frmSplash

    Private Settings As SessionSettings

    Public Sub Main(ByVal args() As String)
        Dim i As Integer
        Dim appLoader As Loader
        Dim sessionManagerIsRunning As Boolean = False
        Dim autoUpdateEnabled As Boolean = False
        Dim batchProcess As Boolean = False
        Dim localArgs() As String
        Try


            ' Tells WIC common to set the run mode to spirit
            WIC.Common.modDBHelper.SetSpriritRunMode()
            ' SessionSettings.xml must sit beside the executable. Without it startup stops with a
            ' business rule error naming the file.
            Dim settingsFile As String = WIC.Common.Utilities.GetExecutingDirectory & "\SessionSettings.xml"

            If Not System.IO.File.Exists(settingsFile) Then

                Dim msg As String

                msg = ResourceManager.GetString(10625, Nothing)

                ' The file name is inserted after "The file" in the resource text. If the text
                ' lacks that phrase the message is left unchanged.
                msg = msg.Replace("The file", "The file " & System.IO.Path.GetFileName(settingsFile))

                Dim businessRules As DRALENIA.BPDS.Rules
                businessRules = New DRALENIA.BPDS.Rules
                businessRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, msg, "", ""))

                Throw New DRALENIA.BPDS.BusinessObjectException(businessRules)

            End If

            Settings = SessionSettings.Load()

            ' Online status is probed only for the "clinic" second argument in states using local
            ' MIMETO servers. The local-DB route assumes online when the probe throws. The ping route
            ' can only set True, so otherwise the loaded value stands.
            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers AndAlso WIC.Utilities.SystemManager.GetConnectionToLocalDB IsNot Nothing AndAlso args.Length > 1 AndAlso args(1).ToLower = "clinic" Then
                Try
                    Dim systemManager As New WIC.Utilities.SystemManager
                    Settings.IsOnLine = Not systemManager.IsAtleastOneClinicOffline
                Catch ex As Exception
                    'assume online
                    Settings.IsOnLine = True
                End Try
            Else
                If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers AndAlso args.Length > 1 AndAlso args(1).ToLower = "clinic" AndAlso WIC.ServiceAgents.Instance.SystemServicesAgent.PingWebService Then
                    'simple version
                    Settings.IsOnLine = True
                End If
            End If
            ' Writes the online status just computed back to the settings file. Other states leave
            ' the file untouched.
            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then
                Settings.Save()
            End If

            ' A first argument of "/b" followed by at least one more argument selects batch mode.
            ' Batch mode skips the splash, remoting, session manager, updates and version check.
            If args.Length >= 2 AndAlso args(0).ToLower = "/b" Then
                batchProcess = True
            End If
            i = 0
            ' In batch mode the arguments shift left by one. For example, "/b Participant.exe x"
            ' gives localArgs "Participant.exe", "x".
            If batchProcess Then
                ReDim localArgs(args.Length - 2)
                For i = 1 To args.Length - 1
                    localArgs(i - 1) = args(i)
                Next
            Else
                ReDim localArgs(args.Length - 1)
                For i = 0 To args.Length - 1
                    localArgs(i) = args(i)
                Next
            End If

            appLoader = New Loader()

            If batchProcess = False Then
                Logger.Write("Not doing a batch process")
                mSplashScreen = new frmSplash
                mSplashScreen.Show()
                mSplashScreen.Update()
                mSplashScreen.PrimaryProgressUpdate(1, 9, "Initializing Remoting Services...")
                Logger.Write("Initializing Remoting Services...")

                ' This will allow the use of .NET remoting in this application.
                ' Previously this was done in the Application_Start event of the
                ' global.asax.  Moving this code here reduces the risk of a deadlock
                ' condition in IIS when trying to startup a Web based application while
                ' also using .NET remoting.
                Dim errorCount As Short = 1

                ' Up to three attempts with a two-second pause after each of the first two
                ' failures, so about four seconds of waiting at most. The third failure is
                ' rethrown wrapped.
                Do
                    Try
                        ConfigureRemoting()
                        Exit Do
                    Catch ex As Exception
                        If errorCount = 3 Then
                            Throw New ApplicationException("An error occured during the startup process. Please try again later.", ex)
                        Else
                            System.Threading.Thread.Sleep(New TimeSpan(0, 0, 2))
                        End If
                    End Try
                    errorCount += 1
                Loop Until errorCount > 3

                mSplashScreen.PrimaryProgressUpdate(2, 9, "Remoting Services Initialized.")
                Logger.Write("Remoting Services Initialized.")
                Threading.Thread.Sleep(New TimeSpan(0,0,1))

                ' Session Manager is first in our list of auto started processes 
                ' since it is not a visual application and it is used by most
                ' child applications.
                ' *********************************************************
                ' The notion of seperate applications is changing, and we are
                ' moving towards deprecating the Session Manager as a seperate
                ' application.  For now, we need to modify the process a bit 
                ' to support both approaches.
                ' *********************************************************

                ' see if the session manager is already running
                sessionManagerIsRunning = False

                mSplashScreen.PrimaryProgressUpdate(3, 9, "Searching for WicSessionManager...")
                Logger.Write("Searching for WicSessionManager...")
                ' Looks up the process by the file name held in the settings, less its ".exe",
                ' not by the SessionManagerClient constant.
                Dim processList() As Process = WIC.Common.Utilities.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(Settings.SessionManager))
                If processList.Length = 0 Then
                    ' session manager is not running start it

                    mSplashScreen.PrimaryProgressUpdate(4, 9, "Starting WicSessionManager...")
                    Logger.Write("Starting WicSessionManager...")
                    appLoader.LoadSessionManager(Settings, localArgs)

                    ' LoadResult 1 is logged as started and 4 as already running. Any other value
                    ' leaves sessionManagerIsRunning False, which takes the cancellation branch
                    ' below.
                    If appLoader.LoadResult = 1 Then
                        sessionManagerIsRunning = True
                        mSplashScreen.PrimaryProgressUpdate(5, 9, "WicSessionManager started.")
                        Logger.Write("WicSessionManager started.")
                    ElseIf appLoader.LoadResult = 4 Then
                        sessionManagerIsRunning = True
                        mSplashScreen.PrimaryProgressUpdate(5, 9, "WicSessionManager already running.")
                        Logger.Write("WicSessionManager already running.")
                    Else
                        sessionManagerIsRunning = False
                        mSplashScreen.PrimaryProgressUpdate(5, 9, "WicSessionManager not started.")
                        Logger.Write("WicSessionManager not started.")
                    End If

                Else
                    sessionManagerIsRunning = True
                    mSplashScreen.PrimaryProgressUpdate(5, 9, "WicSessionManager already running.")
                    Logger.Write("WicSessionManager already running.")
                End If
                processList = Nothing

                Logger.Write("Checking If WicSessionManager is running")
                If sessionManagerIsRunning = True Then


                    Logger.Write("Checking if Thread.CurrentPrincipal.Identity is populated")
                    ' The principal is filled in here only when the current identity name is
                    ' blank. The version-check branch below replaces it again unconditionally.
                    If Threading.Thread.CurrentPrincipal.Identity.Name.Trim.Length = 0 Then
                        Logger.Write("...it isn't so we will try to populate it now")
                        Dim secMngr As New AuthenticationManager

                        Threading.Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(secMngr.CurrentUser)

                        Logger.Write("...and now, Thread.CurrentPrincipal.Identity.Name = '" & Threading.Thread.CurrentPrincipal.Identity.Name & "'")

                    End If
                    'check if the webserver on the state central server servers can be reached before we load a startupform 
                    Logger.Write("Checking if we can reach the web server on the state central server")
                    Dim canReachWebServer As Boolean = True
                    If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then
                        Try
                            Dim temp As String
                            temp = WIC.ServiceAgents.ServiceInstance.SystemServices.AreClinicsOnline("00", "00")
                        Catch ex As Exception
                            ' A 401 reply still proves the web server answered, so only other
                            ' failures count as unreachable.
                            If ex.Message.IndexOf("401") >= 0 Then
                                canReachWebServer = True
                            Else
                                canReachWebServer = False
                            End If
                        End Try
                    End If
                    Logger.Write("We are able to reach the web server on the state central server? " & canReachWebServer.ToString)

                    ' The session manager instance is running.

                    '**************************************************************************************************
                    ' Get Auto Update status
                    '**************************************************************************************************
                    Logger.Write("Checking if we are to do Updates")
                    If Settings.EnableUpdates Then

                        If canReachWebServer Then
                            Logger.Write("We are supposed to do Updates")
                            ' Updates run only when the first argument maps to a known area. An
                            ' empty area skips the update dialog.
                            Dim applicationArea As String = MapArgumentstoArea(localArgs)
                            If applicationArea.Length > 0 Then
                                Dim softwareupdate As WIC.Windows.Common.frmUpdateSoftware = New WIC.Windows.Common.frmUpdateSoftware()
                                softwareupdate.auUpdater.ApplicationArea = applicationArea
                                Logger.Write("Right before starting software updates")
                                softwareupdate.ShowDialog()
                                Logger.Write("Right after software Updates")
                                mSplashScreen.PrimaryProgressUpdate(6, 9, "Updates to software completed.")
                            End If
                        End If
                    End If

                    ' The client/server version check runs only when the product version does not
                    ' start with "1.20.", the settings say online, and the web service ping
                    ' succeeds.
                    If Not Application.ProductVersion.StartsWith("1.20.") Then
                        If Settings.IsOnLine AndAlso WIC.ServiceAgents.Instance.SystemServicesAgent.PingWebService Then
                            ' Perform client/server version verification if not running in demo mode.
                            ' Thinclients do not run in offline mode.
                            Dim serverVersion As String = Nothing
                            Dim serverManifest As System.Xml.XmlDocument = New System.Xml.XmlDocument()

                            ' set the CurrentPrincipal to a StaffMember principal, so the ServiceInstance module can find it
                            Dim sv As WIC.Shared.Security.AuthenticationManager = New WIC.Shared.Security.AuthenticationManager
                            Dim po As WIC.Security.IUser = sv.CurrentUser
                            Threading.Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(po)

                            Logger.Write("Are we supposed to do updates?  EnableUpdates = " & Settings.EnableUpdates.ToString)

                            ' With updates disabled and the client online, the manifest is fetched
                            ' from the web server. Otherwise it is read from updatemanifest.xml
                            ' beside the executing assembly.
                            If Not Settings.EnableUpdates And Settings.IsOnLine Then

                                Try
                                    If canReachWebServer Then
                                        Logger.Write("Right before getting the update manifest")
                                        'get the update manifest from the web server on the state central server
                                        Dim updateManifest As String = WIC.ServiceAgents.Instance.SystemServicesAgent.GetUpdateManifest()

                                        Logger.Write("Right before loading the update manifest")
                                        serverManifest.LoadXml(updateManifest)
                                    End If
                                Catch ex As System.Net.WebException
                                    Throw
                                Catch ex As Exception
                                    Throw New Exception("Exception occured when getting update manifest.xml file from web server.", ex)
                                End Try
                            Else

                                Try
                                    Logger.Write("Right before getting updatemanifest.xml")
                                    serverManifest.Load(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\updatemanifest.xml")
                                    Logger.Write("Right after getting updatemanifest.xml")
                                Catch ex As Exception
                                    Logger.Write("ex.Message = [" + ex.Message + "]" & vbCrLf & "Exception occured when getting update manifest.xml file at the following location -> " & System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\updatemanifest.xml")
                                    Throw New Exception("Exception occured when getting update manifest.xml file at the following location -> " & System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\updatemanifest.xml", ex)
                                End Try
                            End If

                            Try
                                If canReachWebServer Then
                                    ' get the version for the application that we want to start
                                    Dim applicationNodes As System.Xml.XmlElement = serverManifest.Item("ServerManifest").Item("Applications")
                                    For Each applicationNode As System.Xml.XmlNode In applicationNodes.ChildNodes
                                        Dim assemblyNodes As System.Xml.XmlElement = applicationNode.Item("Assemblies")
                                        For Each assemblyNode As System.Xml.XmlNode In assemblyNodes.ChildNodes
                                            If assemblyNode.Name = "ApplicationAssembly" Then
                                                ' The manifest name is compared case-insensitively
                                                ' against the first argument, which is expected to
                                                ' be the executable file name, such as
                                                ' "Participant.exe".
                                                If assemblyNode.Item("Name").FirstChild.Value.ToLower = localArgs(0).ToLower Then
                                                    serverVersion = assemblyNode.Item("Version").FirstChild.Value
                                                    ' Exit For leaves the assembly loop as soon as the
                                                    ' first matching ApplicationAssembly is found, and
                                                    ' the application loop stops once a version is set.
                                                    Exit For
                                                End If
                                            End If
                                        Next
                                        assemblyNodes = Nothing
                                        If serverVersion IsNot Nothing Then Exit For
                                    Next

                                    ' if the versions do not match abort the application startup.
                                    Dim appVersion As String = System.Reflection.Assembly.LoadFrom(Application.StartupPath + "\" + localArgs(0)).GetName.Version.ToString
                                    If appVersion <> serverVersion Then
                                        Logger.Write("The client version of the software does not match the server version.")
                                        Throw New Exception("The client version of the software does not match the server version. Please contact the Help Desk.")
                                    End If
                                End If
                            Catch ex As Exception
                                Logger.Write("Version verification failed due to an improperly formatted update manifest file." & ex.Message & ex.StackTrace)
                                Throw New Exception("Version verification failed due to an improperly formatted update manifest file." & ex.Message & ex.StackTrace)
                            End Try
                        End If
                    End If

                    ' if SessionManager was the only app requested, or if we are in the process of the assembly update process treat it like a special case
                    If IsSessionManagerOnlyStartupRequest(localArgs) Then Exit Try

                    mSplashScreen.PrimaryProgressUpdate(8, 9, "Starting Requested Application...")
                    appLoader.LoadApplication(localArgs)
                    mSplashScreen.PrimaryProgressUpdate(9, 9, "Requested Application Started.")
                    Threading.Thread.Sleep(New TimeSpan(0, 0, 1))
                Else
                    mSplashScreen.PrimaryProgressUpdate(9, 9, "Cancelling application startup request.")
                    Threading.Thread.Sleep(New TimeSpan(0, 0, 1))
                End If
            Else
                appLoader.LoadApplication(localArgs)
            End If
        Catch sqlEx As SqlClient.SqlException
            ' Timeouts are recognised only by the word in the exception message. Every other SQL
            ' error goes to the generic startup handler.
            If sqlEx.Message.ToUpper.Contains("TIMEOUT") Then
                WIC.Windows.Common.WindowsFormUtilities.HandleSQLException(sqlEx, "WIC Application Loader")
            Else
                WIC.Common.Utilities.HandleStartupException(sqlEx, "WIC Application Loader")
            End If
        Catch wEx As System.Net.WebException
            'Handle timed out connection and webserver not found errors. 
            If wEx.Message.ToString.IndexOf("404") >= 0 Or wEx.Message.ToString.IndexOf("503") >= 0 Then
                WIC.Windows.Common.WindowsFormUtilities.HandleWebException(wEx, "WIC Application Loader")
            Else
                WIC.Common.Utilities.HandleStartupException(wEx, "WIC Application Loader")
            End If

        Catch ex As Exception
            WIC.Common.Utilities.HandleStartupException(ex, "WIC Application Loader")
        End Try
        ' The splash exists only on the non-batch path, so it may be Nothing here.
        If Not mSplashScreen is nothing then
            mSplashScreen.Close()
        End if
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Maps the first argument, by case-insensitive prefix, to the update area name. Unknown
    ''' prefixes return an empty string. The array must have at least one element.
    ''' </summary>
    Public Function MapArgumentstoArea(ByVal Arguments() As String) As String
        If Arguments(0).ToLower.StartsWith("participant") Then
            Return "Clinic"
        ElseIf Arguments(0).ToLower.StartsWith("waam") Then
            Return "WAAM"
        ElseIf Arguments(0).ToLower.StartsWith("vendor") Then
            Return "Vendor"
        ElseIf Arguments(0).ToLower.StartsWith("wicsystemadmin") Then
            Return "System Administration"
        ElseIf Arguments(0).ToLower.StartsWith("reportgenerator") Then
            Return "Report Generator"
        ElseIf Arguments(0).ToLower.StartsWith("financialmanagement") Then
            Return "Financial Management"
        ElseIf Arguments(0).ToLower.StartsWith("wicrefutil") Then
            Return "Reference Utility"
        ElseIf Arguments(0).ToLower.StartsWith("wicmgmtconsole") Then
            Return "Management Console"
        End If
        Return String.Empty
    End Function

    Private Function IsSessionManagerOnlyStartupRequest(ByVal Arguments() As String) As Boolean
        Return Arguments(0).ToLower.StartsWith(SessionManagerClient.ToLower)
    End Function

    Private Sub ConfigureRemoting()

        ' This will allow the use of .NET remoting in this application.
        ' Previously this was done in the Application_Start event of the
        ' global.asax.  Moving this code here reduces the risk of a deadlock
        ' condition in IIS when trying to startup a Web based application while
        ' also using .NET remoting.
        System.Runtime.Remoting.RemotingConfiguration.Configure(System.AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

    End Sub

    ''' <summary>
    ''' Walks every .exe in the base directory and returns False as soon as one of them, other than
    ''' the apploader, session manager or data synch client, has a running process.
    ''' </summary>
    Private Function CanProceedWithDataSynchronization() As Boolean
        Dim proceed As Boolean = True
        Dim currentAppDomain As AppDomain = AppDomain.CurrentDomain
        Dim startupPath As String = currentAppDomain.BaseDirectory
        ' Dir with a pattern starts the enumeration. Each later Dir() call with no argument
        ' returns the next match, and an empty string ends it.
        Dim filename As String = Dir(startupPath & "\*.exe", vbNormal)

        Try
            Do While filename <> ""
                ' Strips the four-character ".exe" so the name suits GetProcessesByName. For
                ' example, "Participant.exe" becomes "Participant".
                filename = filename.Substring(0, (filename.Length - 4))
                Select Case filename.ToUpper
                    Case Is = "WICAPPLOADER"
                        ' do nothing,  we don't need to shutdown the apploader
                    Case Is = "WICSESSIONMANAGER"
                        ' do nothing,  we don't need to shutdown the session manager
                    Case Is = "DATASYNCHCLIENT"
                        ' do nothing,  we don't need to shutdown the data synch client
                    Case Else
                        ' start up the requested application
                        If HasProcess(filename) Then
                            proceed = False
                            Exit Do
                        End If
                End Select
                filename = Dir()
            Loop
        Catch ex As Exception
            Throw ex
        Finally
            currentAppDomain = Nothing
            startupPath = Nothing
        End Try
        Return proceed
    End Function

    Public Function IsDataSynchronizationInProgress() As Boolean
        Dim synchronizing As Boolean
        Dim currentAppDomain As AppDomain = AppDomain.CurrentDomain
        Dim startupPath As String = currentAppDomain.BaseDirectory
        synchronizing = False
        Try
            ' "DataSynchClient.exe" minus its last four characters gives "DataSynchClient", the
            ' extension-free form process lookup needs.
            synchronizing = HasProcess(DataSynchClient.Substring(0, (DataSynchClient.Length - 4)))
        Catch ex As Exception
            Throw ex
        Finally
            currentAppDomain = Nothing
        End Try
        Return synchronizing
    End Function

    ''' <summary>
    ''' Returns True when at least one process with this name, given without extension, is running,
    ''' despite the variable name.
    ''' </summary>
    Public Function HasProcess(ByVal fileName As String) As Boolean
        Dim processIsNotRunning As Boolean = False
        Dim currentProcess As Process = Process.GetCurrentProcess()
        Dim processList() As Process
        Try
            processList = WIC.Common.Utilities.GetProcessesByName(fileName)
            If processList.Length > 0 Then
                processIsNotRunning = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            processList = Nothing
            currentProcess = Nothing
        End Try
        Return processIsNotRunning

    End Function

    ''' <summary>
    ''' Clears the authentication manager's locations and user before the shared logout, then blocks
    ''' the calling thread for 10000 ms, that is ten seconds.
    ''' </summary>
    Private Sub Logout()
        Dim authManager As AuthenticationManager = New AuthenticationManager
        authManager.Locations = Nothing
        authManager.CurrentUser = Nothing
        authManager = Nothing
        WIC.Common.Utilities.Logout()
        Threading.Thread.Sleep(10000)
    End Sub
End Module
