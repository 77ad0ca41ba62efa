' Starts the Participant List desktop application. Main sets the run mode, application mode and
' session settings, stops if another copy is already running, configures remoting and sets the
' thread principal. It then picks a location and checks permissions for the Clinic, CAS or State
' Office mode. The form frmParticipantList runs only when a location is chosen and the staff
' member has roles; other paths end without it, some after a message or an exception handled in
' Main. The shared fields carry session online state from clinic selection, and the access-log id
' from the logged entry to the logged exit in Main's Finally block.
Imports Wic.Common
Imports WIC.Common.SessionSettings
Imports System
Imports System.Net
Imports System.Threading
Imports System.Security.Principal
Imports System.Runtime.Remoting
Imports WIC.Shared
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Windows.Security
Imports WIC.Windows.Common
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.Shared.Settings


Public Class Startup
#Region "Fields"
    ''' <summary>
    ''' Session settings shared between Main and SelectClinicLocation. SelectClinicLocation writes
    ''' the clinic's online state here, and reloads it if it is still Nothing.
    ''' </summary>
    Private Shared mSessionSettings As WIC.Common.SessionSettings
    ''' <summary>
    ''' Id returned by the entry logged in LogSystemEntry. It stays 0 until that call succeeds, and
    ''' Main's Finally block logs an exit only when it is greater than 0.
    ''' </summary>
    Private Shared mLogEntryId As Integer
    ''' <summary>
    ''' Positions of the result sets returned by uspGetCheckLayout inside CheckLayoutDS. They must
    ''' match the order in which the procedure returns its tables.
    ''' </summary>
    Private Const CheckLayoutTable As Integer = 0
    Private Const CheckStateBusinessRulesTable As Integer = 1
    Private Const CheckFontFamilyTable As Integer = 2
    Private Const CheckFontDisplaySizeTable As Integer = 3
    Private Const CheckLayoutDetailTable As Integer = 4
    Private Const CheckFontsTable As Integer = 5
#End Region

#Region " APIs "
    ''' <summary>
    ''' Win32 calls from user32, used to restore the already running copy's window and bring it to
    ''' the front.
    ''' </summary>
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
#End Region

#Region "Methods"

    ''' <summary>
    ''' STAThread is required for the Windows Forms dialogs and the main form shown from this
    ''' thread.
    ''' </summary>
    <STAThread()>
    Public Shared Sub Main(ByVal args() As String)
        Dim hwnd As Long
        Dim am As ApplicationManager
        Dim user As WIC.Shared.Security.AuthenticationManager
        Dim lrc As Long
        Dim mainForm As frmParticipantList
        Try

            ' Indicate the application is running in window resource mode.
            modDBHelper.SetSpriritRunMode()

            '' Set the Application Mode (CAS, CLINIC, AgencyAdmin)
            Utilities.SetApplicationMode(args)

            ' Load supplies the settings that SelectClinicLocation later updates with the chosen
            ' clinic's online state.
            mSessionSettings = New WIC.Common.SessionSettings
            mSessionSettings = Load()

            ' Only states with local MIMETO servers check offline mode here. State Office and CAS
            ' stop when offline, while Clinic mode continues.
            If BusinessRules.TheStateUsesLocalMIMETOServers Then

                ' A separate fresh load is used only for the offline test, so the stop decision
                ' reflects what the session file currently says.
                Dim sm2 As New WIC.Common.SessionSettings
                sm2 = Load()

                ' Clinic mode matches neither branch, so it continues offline as the comment above
                ' says.
                If Not sm2.IsOnLine Then
                    If (Utilities.ApplicationMode = Utilities.ApplicationModeType.State) Then
                        MsgBox("The State Office application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information, "State Office")
                        Return
                    ElseIf (Utilities.ApplicationMode = Utilities.ApplicationModeType.Cas) Then
                        MsgBox("The CAS application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information, "CAS")
                        Return
                    End If
                End If

            End If

            ' Looks up every process that has the current executable's process name, which finds
            ' copies of this application already running.
            Dim processList As Process() = WIC.Common.Utilities.GetProcessesByName(Process.GetCurrentProcess.ProcessName)

            ' UBound is the highest index, so a value above 0 means two or more matching
            ' processes. For example, this copy plus one earlier copy gives UBound 1, and the
            ' second copy shows the message and exits.
            If UBound(processList) > 0 Then
                Dim p As Process = Nothing
                For Each p In processList
                    ' The first process with a non-empty main window title supplies the handle
                    ' that is restored and focused below.
                    If p.MainWindowTitle.Trim.Length > 0 Then
                        hwnd = p.MainWindowHandle.ToInt32
                        Exit For
                    End If
                Next
                MsgBox("Another copy of this application named " + p.MainWindowTitle.Trim + " is already running. You must exit this application before attempting to start another.", MsgBoxStyle.Information, "Participant List")
                ' OpenIcon restores the other copy's window if it is minimized, and
                ' SetForegroundWindow then activates it. Their return codes are stored in lrc but
                ' not tested.
                lrc = OpenIcon(hwnd)
                lrc = SetForegroundWindow(hwnd)
            Else

                Dim setupInfo As AppDomainSetup = AppDomain.CurrentDomain.SetupInformation
                Dim configFile As String = setupInfo.ConfigurationFile

                ' Applies the remoting settings from this application's own configuration file
                ' before any service agent call below reaches a remote service.
                RemotingConfiguration.Configure(configFile, False)


                am = New ApplicationManager
                ' Log in.
                user = New WIC.Shared.Security.AuthenticationManager


                user = New WIC.Shared.Security.AuthenticationManager

                am = New ApplicationManager

                Dim sm As New StaffMemberFactory

                ' Wic.Security.StaffMember.dll;Wic.Common.dll;Wic.Security.dll;Wic.ServiceAgents.dll
                ' to be deployed if they are not on local disk with the Clinic executable.
                Thread.CurrentPrincipal = StaffMemberFactory.Create(user.CurrentUser, Nothing, Nothing)

                ' Starts as a new Location so that the later Nothing tests mean that a branch
                ' cleared it or that no location could be chosen.
                Dim infoCenterLocation As New Location


                ' Application name written to the access log, set once per mode branch.
                Dim appText As String = ""


                ' calculate if the default location will be used
                Dim useDefaultLocation As Boolean = False
                ' add more to the test as more applications are added
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.Clinic Then
                    appText = "Clinic"
                    ' Only Clinic mode prepares check printing. A state with a custom layout gets
                    ' the XML rebuilt, and otherwise any file left by an earlier run beside the
                    ' executable is deleted.
                    If Instance.FoodInstrumentServiceAgent().DoesStateUseCustomLayout() Then
                        GenerateCheckDocumentCustomXML()
                    Else
                        If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "CheckDocumentCustom.xml")) Then
                            System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "CheckDocumentCustom.xml"))
                        End If
                    End If

                    ' This test and the next are complements, so exactly one branch runs.
                    ' PingWebService is called once and both tests share its result.
                    Dim centralServerAvailable As Boolean = Instance.SystemServicesAgent().PingWebService()
                    ' Clinic access is blocked here only when the central server does not answer
                    ' and the state's local server has no database connection.
                    If Not centralServerAvailable AndAlso
                      (BusinessRules.TheStateUsesLocalMIMETOServers AndAlso
                       WIC.Utilities.SystemManager.GetConnectionToLocalDB Is Nothing) Then
                        MsgBox("Connection to the state central server has been lost and the local MIMETO server is not available." + vbCrLf + "Please wait and try again later.", MsgBoxStyle.Information, "Participant List")
                        infoCenterLocation = Nothing
                    End If

                    If centralServerAvailable OrElse
                      Not BusinessRules.TheStateUsesLocalMIMETOServers OrElse
                      Not WIC.Utilities.SystemManager.GetConnectionToLocalDB Is Nothing Then
                        ' Permissions are loaded for the chosen agency and clinic before testing
                        ' them. A staff member needs Read or ReadWrite on the clinic feature, and
                        ' lacking both shows the message and returns.
                        infoCenterLocation = SelectClinicLocation(user, am)
                        If Not infoCenterLocation Is Nothing Then
                            am.GetUserPermissions(infoCenterLocation.AgencyId, infoCenterLocation.ClinicId)
                            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.ClinicApplication) _
                            And Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.ClinicApplication) Then
                                MsgBox(ResourceManager.GetString(ResourceManager.MessageKeys.m_iViewPermissionError, "access", "Clinic Application"), MsgBoxStyle.Exclamation, "Clinic")
                                Return
                            End If
                        End If
                    End If

                    ' A Nothing location in Clinic mode sets useDefaultLocation, which skips the
                    ' whole launch block below. Main then goes through Finally to Application.Exit
                    ' without opening the form.
                    If ((infoCenterLocation) Is Nothing) Then
                        useDefaultLocation = True
                    End If
                ElseIf (Utilities.ApplicationMode = Utilities.ApplicationModeType.Cas) Then
                    appText = "CAS"
                    ' SelectAgencyLocation has three outcomes. A real Location goes on to the
                    ' permission check. LocationId -1 comes from a cancelled dialog and sets
                    ' useDefaultLocation, so nothing starts. Nothing comes from zero agency
                    ' locations and falls to the security error thrown further below.
                    infoCenterLocation = SelectAgencyLocation(user, am)
                    If Not infoCenterLocation Is Nothing Then
                        If infoCenterLocation.LocationId <> -1 Then
                            am.GetUserPermissions(infoCenterLocation.AgencyId, infoCenterLocation.ClinicId)
                            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.CentralAdminSiteApplication) _
                            And Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.CentralAdminSiteApplication) Then
                                MsgBox(ResourceManager.GetString(ResourceManager.MessageKeys.m_iViewPermissionError, "access", "Central Administrative Site Application"), MsgBoxStyle.Exclamation, "Central Administrative Site Application")
                                Return
                            End If
                        Else
                            useDefaultLocation = True
                        End If
                    End If
                ElseIf (Utilities.ApplicationMode = Utilities.ApplicationModeType.State) Then
                    appText = "StateOffice"
                    ' The State Office location comes from the user's own locations with no
                    ' dialog. If none is found, the location error is raised at once as a
                    ' FormVerificationException.
                    infoCenterLocation = am.GetStateOfficeLocation(user.Locations)
                    If Not infoCenterLocation Is Nothing Then
                        am.GetUserPermissions(infoCenterLocation.AgencyId, infoCenterLocation.ClinicId)
                        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.StateOfficeApplication) _
                        And Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.StateOfficeApplication) Then
                            MsgBox(ResourceManager.GetString(ResourceManager.MessageKeys.m_iViewPermissionError, "access", "State Office Application"), MsgBoxStyle.Exclamation, "State Office")
                            Return
                        End If
                    Else
                        Dim errorRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
                        errorRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.m_enumLocationErrorMsg), "", "")
                        Throw New DRALENIA.BPDS.FormVerificationException(errorRules)
                    End If
                End If


                ' Launch gate. Permissions are loaded again for the final location, and the form
                ' opens only if the staff member has at least one role.
                If Not useDefaultLocation Then
                    If Not infoCenterLocation Is Nothing Then
                        am.GetUserPermissions(infoCenterLocation.AgencyId, infoCenterLocation.ClinicId)
                        If ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then
                            ' The start time is passed as an hour-minute string, so 14:05 becomes
                            ' "1405". LogSystemEntry stores the returned id in mLogEntryId for the
                            ' exit logged in Finally.
                            LogSystemEntry(infoCenterLocation.AgencyId, infoCenterLocation.ClinicId, appText, Date.Now.ToString("HHmm"), System.DateTime.Now.Date, user.CurrentUser.UserId, System.Environment.MachineName.ToString)
                            mainForm = New frmParticipantList
                            ' Application.Run blocks until the main form closes, so the exit log
                            ' in Finally is written after the user's session ends.
                            Application.Run(mainForm)
                        Else
                            ' Non-State modes report a security error for missing roles, while
                            ' State Office reports a location error. The same split is repeated
                            ' below for a missing location.
                            If (Utilities.ApplicationMode <> Utilities.ApplicationModeType.State) Then
                                Dim errorRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
                                errorRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.m_enumSecurityErrorMsg), "", "")
                                Throw New DRALENIA.BPDS.FormVerificationException(errorRules)
                            Else
                                Dim errorRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
                                errorRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.m_enumLocationErrorMsg), "", "")
                                Throw New DRALENIA.BPDS.FormVerificationException(errorRules)
                            End If

                        End If
                    Else
                        If (Utilities.ApplicationMode <> Utilities.ApplicationModeType.State) Then
                            Dim errorRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
                            errorRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.m_enumSecurityErrorMsg), "", "")
                            Throw New DRALENIA.BPDS.FormVerificationException(errorRules)
                        Else
                            Dim errorRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
                            errorRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.m_enumLocationErrorMsg), "", "")
                            Throw New DRALENIA.BPDS.FormVerificationException(errorRules)
                        End If

                    End If
                End If
            End If
        Catch oEx As SqlClient.SqlException
            ' SQL and web failures go to their own handlers before the general handler, because
            ' Catch clauses are tested in order.
            WindowsFormUtilities.HandleSQLException(oEx, "Participant List")
        Catch webEx As WebException
            WindowsFormUtilities.HandleWebException(webEx, "Participant List")
        Catch ex As Exception
            Utilities.HandleStartupException(ex, "Participant List")
        Finally
            ' Finally also runs on the early Return statements above. The exit is logged only when
            ' an entry was logged, which means only the path that ran the form.
            If mLogEntryId > 0 Then
                Instance.SecurityServicesAgent().LogSystemExit(mLogEntryId)
            End If
        End Try

        System.Windows.Forms.Application.Exit()

    End Sub

    ''' <summary>
    ''' Chooses the clinic to work in and records its online and read-only state. Exactly one clinic
    ''' location is used directly. Several open frmLocation, preselected with the user's saved
    ''' default. Cancelling, or having none, yields Nothing. A location that is returned and differs
    ''' from the saved default becomes the new default.
    ''' </summary>
    Private Shared Function SelectClinicLocation(ByRef authManager As WIC.Shared.Security.AuthenticationManager, ByVal appManager As ApplicationManager) As Location
        Dim clinicLocations As Locations
        Dim userLocation As New Location
        Dim frm As New WIC.Windows.Security.frmLocation
        Dim settings As New UserSettings

        Dim settingsMgr As New SettingsManager
        ' The user's saved settings give the last clinic default used to preselect the dialog, and
        ' are saved again at the end if the choice changed.
        settings = settingsMgr.GetSettings(authManager.CurrentUser.UserId)
        clinicLocations = appManager.GetClinicLocations(authManager.Locations, authManager.CurrentUser.UserId)
        ' With zero clinic locations, userLocation is set to Nothing and the status checks
        ' below are skipped.
        If clinicLocations.Count = 1 Then
            userLocation = clinicLocations(0)
        ElseIf clinicLocations.Count > 1 Then
            frm.Locations = clinicLocations
            frm.LastSelectedAgencyId = settings.DefaultSettings.ClinicAppDefaultLocation.AgencyId
            frm.LastSelectedClinicId = settings.DefaultSettings.ClinicAppDefaultLocation.ClinicId
            frm.Mode = frmLocation.ApplicationModeEnum.ClinicApp
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                userLocation = frm.SelectedLocation
            Else
                userLocation = Nothing
            End If
        Else
            userLocation = Nothing
        End If

        If Not (userLocation Is Nothing) Then
            'set the online/offline status of the session manager
            If (mSessionSettings Is Nothing) Then
                mSessionSettings = New WIC.Common.SessionSettings
                mSessionSettings = Load()
            End If
            If BusinessRules.TheStateUsesLocalMIMETOServers Then
                ' Sets a first online value, which the clinic status below overrides for each
                ' listed case. A status not listed keeps this value.
                mSessionSettings.IsOnLine = Instance.SystemServicesAgent().IsClinicOnline(userLocation.AgencyId, userLocation.ClinicId)
            Else
                mSessionSettings.IsOnLine = True
            End If

            ' The clinic status sets the session online flag and read-only mode together.
            ' OnlineMissingStateServer clears the location, so Main treats it like no selection.
            ' NeitherAvailable throws, and Main's general handler receives the exception.
            Select Case Instance.SystemServicesAgent().GetClinicStatus(userLocation.AgencyId, userLocation.ClinicId)
                Case ClinicStatusWithLocks.OnlineLocalServer
                    mSessionSettings.IsOnLine = True
                    Utilities.IsReadOnlyMode = False
                Case ClinicStatusWithLocks.OfflineCheckedInLocalServer
                    mSessionSettings.IsOnLine = False
                    Utilities.IsReadOnlyMode = False
                Case ClinicStatusWithLocks.OfflineServer
                    mSessionSettings.IsOnLine = False
                    Utilities.IsReadOnlyMode = False
                Case ClinicStatusWithLocks.OnlineOnAnotherLocalServer
                    MsgBox("The selected clinic is offline on another local MIMETO server.", MsgBoxStyle.Information, "Participant List")
                    mSessionSettings.IsOnLine = True
                    Utilities.IsReadOnlyMode = False
                Case ClinicStatusWithLocks.CheckedInLocalServer
                    ' Re-reads the location from the user's own list to get the checkout user for
                    ' the message. If that lookup finds nothing, userLocation becomes Nothing and
                    ' the function returns Nothing.
                    userLocation = authManager.Locations.GetLocation(userLocation.AgencyId, userLocation.ClinicId)
                    If (Not userLocation Is Nothing) AndAlso
                      (Not userLocation.CheckoutUser Is Nothing) AndAlso
                      userLocation.CheckoutUser <> "" Then
                        MsgBox("The selected clinic is checked-out by user [" + userLocation.CheckoutUser + "], the application will be open in read-only mode.", MsgBoxStyle.Information, "Participant List")
                    Else
                        MsgBox("The selected clinic is checked-out, the application will be open in read-only mode.", MsgBoxStyle.Information, "Participant List")
                    End If
                    mSessionSettings.IsOnLine = True
                    Utilities.IsReadOnlyMode = True
                Case ClinicStatusWithLocks.OnlineMissingStateServer
                    MsgBox("The selected clinic is online and the state central server is not available.", MsgBoxStyle.Information, "Participant List")
                    userLocation = Nothing
                Case ClinicStatusWithLocks.OfflineMissingLocalServer
                    MsgBox("The selected clinic is offline and the local MIMETO server is not available." + vbCrLf +
                     "The application will be open in read-only mode.", MsgBoxStyle.Information, "Participant List")
                    Utilities.IsReadOnlyMode = True
                    mSessionSettings.IsOnLine = True
                Case ClinicStatusWithLocks.NeitherAvailable
                    Throw New Exception("Neither the local nor the state server is available")
            End Select
            ' save clinic info to the shared file
            ' this will load the object automatically from the file
            If BusinessRules.TheStateUsesLocalMIMETOServers Then
                ' Writes the updated online flag to the shared settings file and reloads it, so
                ' the field matches what was saved. This happens only for states with local
                ' servers.
                mSessionSettings.Save()
                mSessionSettings = Load(True)
            End If
        End If


        ' Both ids are compared with a non-short-circuit Or. For example, a saved default of
        ' agency 10, clinic 3 and a choice of agency 10, clinic 4 differ on the clinic, so the new
        ' pair is saved. Nothing is saved when the location is Nothing.
        If Not (userLocation Is Nothing) AndAlso
          ((userLocation.ClinicId <> settings.DefaultSettings.ClinicAppDefaultLocation.ClinicId) Or
          (userLocation.AgencyId <> settings.DefaultSettings.ClinicAppDefaultLocation.AgencyId)) Then
            settings.DefaultSettings.ClinicAppDefaultLocation.ClinicId = userLocation.ClinicId
            settings.DefaultSettings.ClinicAppDefaultLocation.AgencyId = userLocation.AgencyId
            settingsMgr.SaveSettings(settings)
        End If

        Return userLocation
    End Function

    ''' <summary>
    ''' Chooses the agency for CAS mode. One agency location is used directly and none gives
    ''' Nothing. With several, a dialog preselected with the saved agency default opens, and a
    ''' changed choice is saved as the new default. Cancelling returns a new Location with
    ''' LocationId -1, which Main distinguishes from Nothing.
    ''' </summary>
    Private Shared Function SelectAgencyLocation(ByRef authManager As WIC.Shared.Security.AuthenticationManager, ByVal appManager As ApplicationManager) As Location
        Dim agencyLocations As Locations
        Dim userLocation As New Location
        agencyLocations = appManager.GetAgencyLocations(authManager.Locations)
        If agencyLocations.Count = 1 Then
            userLocation = agencyLocations(0)
        ElseIf agencyLocations.Count > 1 Then
            Dim frm As WIC.Windows.Security.frmLocation
            Dim settingsMgr As SettingsManager
            Dim settings As New UserSettings
            settingsMgr = New SettingsManager
            frm = New WIC.Windows.Security.frmLocation
            settings = settingsMgr.GetSettings(authManager.CurrentUser.UserId)
            ' The dialog is given the user's full location list from authManager, and only the
            ' last agency id is preselected.
            frm.Locations = authManager.Locations
            frm.LastSelectedAgencyId = settings.DefaultSettings.AgencyAppDefaultLocation.AgencyId
            frm.Mode = frmLocation.ApplicationModeEnum.AgencyApp
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                userLocation = frm.SelectedLocation
                If (userLocation.AgencyId <> settings.DefaultSettings.AgencyAppDefaultLocation.AgencyId) Then
                    settings.DefaultSettings.AgencyAppDefaultLocation.AgencyId = userLocation.AgencyId
                    settingsMgr.SaveSettings(settings)
                End If
            Else
                userLocation = New Location
                userLocation.LocationId = -1
            End If
        ElseIf agencyLocations.Count = 0 Then
            userLocation = Nothing
        End If

        Return userLocation

    End Function

    ''' <summary>
    ''' Fills an access-log item and records the id returned by the security service in mLogEntryId,
    ''' which Main's Finally block uses to log the matching exit.
    ''' </summary>
    Private Shared Function LogSystemEntry(ByVal agencyid As String, ByVal clinicId As String, ByVal applicationName As String, ByVal applicationStart As String, ByVal dateUsed As DateTime, ByVal userId As String, ByVal machineId As String) As Integer
        Dim mimetoAccess As New AccessLogItem
        With mimetoAccess
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With
        mLogEntryId = Instance.SecurityServicesAgent().LogSystemEntry(mimetoAccess)
    End Function

    ''' <summary>
    ''' Builds a SQL Server helper from four encrypted fields of the loaded session settings. Each
    ''' field is decrypted with the two values passed through GetParts, and they become the
    ''' database, user, password and server. The current principal's name is also passed. Any
    ''' exception makes the function return Nothing, so callers test for Nothing instead of
    ''' catching.
    ''' </summary>
    Private Shared Function GetConnectionToLocalDB() As DRALENIA.BPDS.DataAccess.DBHelper
        Try
            Dim cp As New DRALENIA.BPDS.Security.CryptographicProvider
            Dim sessionDescriptionSuffix As String = ""
            Dim sessionName As String = ""
            Dim db As String
            Dim u As String
            Dim p As String
            Dim server As String
            Dim sManager = WIC.Common.SessionSettings.Load
            Call WIC.Common.Utilities.GetParts(sessionDescriptionSuffix, sessionName)
            db = cp.Decrypt(sManager.T1, sessionDescriptionSuffix, sessionName)
            u = cp.Decrypt(sManager.T2, sessionDescriptionSuffix, sessionName)
            p = cp.Decrypt(sManager.T3, sessionDescriptionSuffix, sessionName)
            server = cp.Decrypt(sManager.T4, sessionDescriptionSuffix, sessionName)
            Return New DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper(db, Thread.CurrentPrincipal.Identity.Name, u, p, server)
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shows the local server and database dialog until either OK produces a working local
    ''' connection, which returns True, or the user leaves with another result, which returns False.
    ''' Each OK with no connection reopens the dialog.
    ''' </summary>
    Private Shared Function CorrectLocalMIMETOServer() As Boolean
        Dim frm As WIC.Windows.Common.frmGetLocalServerAndDB = New WIC.Windows.Common.frmGetLocalServerAndDB
        Dim bRet As Boolean = False

        frm.ShowDialog()
        While frm.DialogResult = Windows.Forms.DialogResult.OK And bRet = False
            If WIC.Utilities.SystemManager.GetConnectionToLocalDB Is Nothing Then
                frm.ShowDialog()
            Else
                bRet = True
            End If
        End While

        Return bRet
    End Function

    ''' <summary>
    ''' Shared by GenerateCheckDocumentCustomXML and the three font lookups. The lookups read its
    ''' fonts table, so they work only after the stored procedure has filled it.
    ''' </summary>
    Private Shared CheckLayoutDS As DataSet = New DataSet

    ''' <summary>
    ''' Writes CheckDocumentCustom.xml beside the executable, overwriting any earlier file. The root
    ''' CheckDocument holds one Layout element named custom with page values from the first layout
    ''' row. Each layout-detail row adds a child element named by its CheckPropertyName, carrying
    ''' position, font, size and justification attributes. Any failure, such as an empty layout
    ''' table or a property name that is not a valid XML name, goes to the startup exception handler
    ''' with "Clinic" and leaves no new file.
    ''' </summary>
    Private Shared Sub GenerateCheckDocumentCustomXML()
        Try
            Dim myParameters As New List(Of String())

            ' The procedure is called with an empty parameter array, and its result sets are then
            ' read by position using the table constants.
            CheckLayoutDS = Instance.SystemServicesAgent().GetSprocDataSet("uspGetCheckLayout", myParameters.ToArray, False)

            Dim xmlDoc As Xml.XmlDocument = New System.Xml.XmlDocument
            Dim rootElement As Xml.XmlElement = xmlDoc.CreateElement("CheckDocument")
            rootElement.InnerText = ""

            xmlDoc.AppendChild(rootElement)
            Dim layoutElement As Xml.XmlElement = xmlDoc.CreateElement("Layout")
            Dim layoutAttribute As Xml.XmlAttribute = xmlDoc.CreateAttribute("name")
            layoutAttribute.Value = "custom"
            layoutElement.Attributes.Append(layoutAttribute)

            layoutAttribute = xmlDoc.CreateAttribute("ChecksPerPage")
            ' Row 0 must exist in the layout table; with no rows, this index throws and the whole
            ' generation is abandoned.
            layoutAttribute.Value = CStr(CheckLayoutDS.Tables(CheckLayoutTable).Rows(0)("ChecksPerPage"))
            layoutElement.Attributes.Append(layoutAttribute)
            layoutAttribute = xmlDoc.CreateAttribute("CheckHeight")
            layoutAttribute.Value = CStr(CheckLayoutDS.Tables(CheckLayoutTable).Rows(0)("CheckHeight"))
            layoutElement.Attributes.Append(layoutAttribute)
            layoutAttribute = xmlDoc.CreateAttribute("CheckItemOffset")
            layoutAttribute.Value = CStr(CheckLayoutDS.Tables(CheckLayoutTable).Rows(0)("CheckItemOffset"))
            layoutElement.Attributes.Append(layoutAttribute)
            rootElement.AppendChild(layoutElement)

            Dim checkItemsElement As Xml.XmlElement
            ' For example, a detail row with XPosition 100, YPosition 20 and FontId 7 becomes an
            ' element with xPos "100", yPos "20", and the Font, FontFamily and FontSize values
            ' found for font 7.
            For Each dr As DataRow In CheckLayoutDS.Tables(CheckLayoutDetailTable).Rows
                checkItemsElement = xmlDoc.CreateElement(CStr(dr("CheckPropertyName")))
                layoutAttribute = xmlDoc.CreateAttribute("xPos")
                layoutAttribute.Value = CStr(dr("XPosition"))
                checkItemsElement.Attributes.Append(layoutAttribute)

                layoutAttribute = xmlDoc.CreateAttribute("yPos")
                layoutAttribute.Value = CStr(dr("YPosition"))
                checkItemsElement.Attributes.Append(layoutAttribute)

                layoutAttribute = xmlDoc.CreateAttribute("Font")
                ' The three font lookups below each take the row's FontId and return one column
                ' from the matching font row.
                layoutAttribute.Value = GetPCLFontString(CStr(dr("FontId")))
                checkItemsElement.Attributes.Append(layoutAttribute)

                layoutElement.AppendChild(checkItemsElement)

                ' add FontFamily 

                layoutAttribute = xmlDoc.CreateAttribute("FontFamily")
                layoutAttribute.Value = GetFontFamily(CStr(dr("FontId")))
                checkItemsElement.Attributes.Append(layoutAttribute)

                layoutElement.AppendChild(checkItemsElement)

                ' add FontSize

                layoutAttribute = xmlDoc.CreateAttribute("FontSize")
                layoutAttribute.Value = GetFontSize(CStr(dr("FontId")))
                checkItemsElement.Attributes.Append(layoutAttribute)

                layoutElement.AppendChild(checkItemsElement)

                ' add Right Justified
                layoutAttribute = xmlDoc.CreateAttribute("RightJustified")
                layoutAttribute.Value = CStr(dr("RightJustified"))
                checkItemsElement.Attributes.Append(layoutAttribute)

                layoutElement.AppendChild(checkItemsElement)

            Next


            xmlDoc.Save(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "CheckDocumentCustom.xml"))

        Catch ex As Exception
            Utilities.HandleStartupException(ex, "Clinic")
        End Try

    End Sub

    ''' <summary>
    ''' Returns the PrinterFontCode of the first font row whose FontId equals fontId. The id is
    ''' inserted into the filter unquoted, so "7" gives the filter FontId=7, which compares
    ''' numerically. No match makes Item(0) throw, and the exception reaches
    ''' GenerateCheckDocumentCustomXML's handler.
    ''' </summary>
    Private Shared Function GetPCLFontString(ByVal fontId As String) As String
        Dim filteredView As DataView = Nothing

        Try
            ' filter the font table by fontid
            filteredView = CheckLayoutDS.Tables(CheckFontsTable).DefaultView
            filteredView.RowFilter = "FontId=" & fontId
            ' should only return a single row
            Return filteredView.Item(0).Item("PrinterFontCode").ToString

        Catch ex As Exception
            Throw ex
        Finally
            ' The three lookups share the same DefaultView, so the filter is cleared after each
            ' one to leave the view unfiltered for the next lookup.
            If Not filteredView Is Nothing Then
                filteredView.RowFilter = ""
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same filtered lookup as GetPCLFontString, returning the FontFamily column of the first row
    ''' matching fontId.
    ''' </summary>
    Private Shared Function GetFontFamily(ByVal fontId As String) As String
        Dim filteredView As DataView = Nothing

        Try
            ' filter the font table by fontid
            filteredView = CheckLayoutDS.Tables(CheckFontsTable).DefaultView
            filteredView.RowFilter = "FontId=" & fontId
            ' should only return a single row
            Return filteredView.Item(0).Item("FontFamily").ToString

        Catch ex As Exception
            Throw ex
        Finally
            If Not filteredView Is Nothing Then
                filteredView.RowFilter = ""
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same filtered lookup again, returning the FontDisplaySize column as the FontSize attribute
    ''' value.
    ''' </summary>
    Private Shared Function GetFontSize(ByVal fontId As String) As String
        Dim filteredView As DataView = Nothing

        Try
            ' filter the font table by fontid
            filteredView = CheckLayoutDS.Tables(CheckFontsTable).DefaultView
            filteredView.RowFilter = "FontId=" & fontId
            ' should only return a single row
            Return filteredView.Item(0).Item("FontDisplaySize").ToString

        Catch ex As Exception
            Throw ex
        Finally
            If Not filteredView Is Nothing Then
                filteredView.RowFilter = ""
            End If
        End Try
    End Function


#End Region

End Class
