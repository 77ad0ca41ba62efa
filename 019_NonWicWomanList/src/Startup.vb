Imports WIC.Security.StaffMemberFactory
Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports DRALENIA.BPDS
Imports WIC.Common.ResourceManager

''' <summary>
''' Entry point that signs in, picks a clinic, checks access, logs the entry and runs the woman list
''' form.
''' </summary>
Public Class Startup

    ''' <summary>
    ''' Id of this run's access log entry. A value of 0 means none was logged.
    ''' </summary>
    Private Shared mLogEntryId As Integer

    Private Const MessageBoxCaption As String = "WIC Outreach Woman List"

    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Long

    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Long

    <STAThread()> _
    Public Shared Sub Main(ByVal args() As String)
        WIC.Common.modDBHelper.SetSpriritRunMode()
        ' Reset so that Finally logs no exit unless this run logged an entry.
        mLogEntryId = 0
        Try

            ' Ensure that we are not already running before
            ' preceeding with the initialization.
            If Not IsApplicationAlreadyRunning() Then


                ' If running in local ACMS mode, make sure the session is not offline.
                If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers = True Then

                    Dim sessionSettings As New WIC.Common.SessionSettings
                    sessionSettings = WIC.Common.SessionSettings.Load()

                    If Not sessionSettings.IsOnLine Then
                        MsgBox("The WIC Outreach application cannot run at this time because the WIC Session Manager is in offline mode.", vbInformation, MessageBoxCaption)
                        Exit Sub
                    End If
                End If

                ' Remoting is set up from the application's own config file before the managers
                ' and service agents below are created.
                Runtime.Remoting.RemotingConfiguration.Configure( _
                    AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

                ' Initialize the application manager 
                Dim applicationManager As New ApplicationManager
                Dim authenticationManager As New WIC.Shared.Security.AuthenticationManager

                ' Make sure we access the current staff member that is stored in
                ' the application manager.
                Dim staffMemberFactory As New WIC.Security.StaffMemberFactory
                ' The principal is set before the clinic is picked and permissions are read.
                Threading.Thread.CurrentPrincipal = staffMemberFactory.Create(authenticationManager.CurrentUser)

                Dim location As WIC.Security.Location = SelectClinicLocation(authenticationManager, applicationManager)

                ' Is user authorized for the application. AccessLevel >=2 and no Role, No Authorization
                If Not location Is Nothing Then
                    ' A LocationId of -1 marks a cancelled clinic dialog, while Nothing means the
                    ' user has no clinic locations.
                    If location.LocationId <> -1 Then
                        ' Read Featue/Permission for User.
                        applicationManager.GetUserPermissions(location.AgencyId, location.ClinicId)

                        ' Either Delegate or Admin access to this feature is enough.
                        If _
                        (ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Delegate, WIC.Security.FeatureTypeEnum.NonWicWomanListProgram) Or _
                        ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Admin, WIC.Security.FeatureTypeEnum.NonWicWomanListProgram)) Then
                            ' Has role and access level > 2, good to go.
                            If ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then

                                UpdateClinicInfo(location.ClinicId)

                                ' Making sure the staff authorized even after log on is still the same.
                                Dim frmNonWicWoamnList As New frmNonWicWomanList
                                LogSystemEntry( _
                                location.AgencyId, location.ClinicId, _
                                "Non WIC Woman List", DateTime.Now.ToString("HHmm"), _
                                DateTime.Now.Date, authenticationManager.CurrentUser.UserId, _
                                Environment.MachineName.ToString)

                                Application.Run(frmNonWicWoamnList)
                            Else
                                ' No role. The user did not profile to a clinic.
                                Dim rules As New DRALENIA.BPDS.Rules
                                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.PermissionStrings(WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum.User_Did_Not_Profile_To_Clinic))
                                ' This goes to the Catch below, which reports it through
                                ' HandleStartupException.
                                Throw New DRALENIA.BPDS.FormVerificationException(rules)
                            End If
                        Else
                            MsgBox(GetString(5109D, "access", "WIC Outreach Loaner Program Application"), MsgBoxStyle.Exclamation, "")
                            Exit Sub
                        End If
                    Else
                        ' Finally still runs, but no entry has been logged yet, so no exit is
                        ' recorded.
                        Exit Try   ' Log off the application since the user did not select a location.
                    End If
                Else
                    ' No agency assoication.
                    Dim rulesAudit As New DRALENIA.BPDS.Rules
                    rulesAudit.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.PermissionStrings(WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum.User_Did_Not_Profile_To_Clinic))
                    Throw New DRALENIA.BPDS.FormVerificationException(rulesAudit)
                End If
            Else
                Exit Try
            End If

        Catch ex As Exception
            WIC.Common.Utilities.HandleStartupException(ex, MessageBoxCaption)

        Finally
            ' mLogEntryId stays 0 unless the access entry was logged, so an exit is logged only
            ' for a recorded entry. This also runs after Exit Try, Exit Sub and exceptions.
            If mLogEntryId > 0 Then
                WIC.ServiceAgents.Instance.SecurityServicesAgent.LogSystemExit(mLogEntryId)
            End If
        End Try

        Application.Exit()
    End Sub

    Private Shared Function IsApplicationAlreadyRunning() As Boolean

        ' Copies are matched by process name only, so a renamed copy of the executable is not
        ' detected.
        Dim processes As Process() = WIC.Common.Utilities.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
        Dim i As Long

        ' UBound is one less than the count, so this is true only when two or more processes share
        ' this name, and one of them is this process.
        If UBound(processes) > 0 Then
            Dim instance As Boolean = False
            Dim procWindowHandle As IntPtr = IntPtr.Zero
            Dim appProc As Process = Nothing

            For Each appProc In processes
                ' This keeps the first matching process that has a visible window title, so its
                ' window can be restored and brought forward.
                If appProc.MainWindowTitle.Trim.Length > 0 Then
                    procWindowHandle = appProc.MainWindowHandle
                    Exit For
                End If
            Next

            MsgBox("Another copy of this application named " & appProc.MainWindowTitle.Trim & " is already running. You must exit this application before attempting to start another.", MsgBoxStyle.Information, MessageBoxCaption)

            ' OpenIcon restores the other copy's window if it is minimized, then
            ' SetForegroundWindow brings it to the front.
            i = OpenIcon(procWindowHandle)
            i = SetForegroundWindow(procWindowHandle)
            Return True

        End If

        Return False

    End Function

    Private Shared Function SelectClinicLocation(ByRef authenticationManager As WIC.Shared.Security.AuthenticationManager, ByVal applicationManager As WIC.Shared.Security.ApplicationManager) As WIC.Security.Location

        Dim location As New WIC.Security.Location
        Dim clinicLocations As WIC.Security.Locations
        Dim frmClinicLocation As New WIC.Windows.Security.frmLocation

        Dim userSettings As New WIC.Shared.Settings.UserSettings
        Dim SM As New SettingsManager
        userSettings = SM.GetSettings(authenticationManager.CurrentUser.UserId)

        ' Determine the clinic location to use.
        clinicLocations = applicationManager.GetClinicLocations(authenticationManager.Locations, "")
        ' With one location there is no prompt and the saved default is left alone. With several,
        ' the dialog preselects the last saved default. With none, Nothing is returned.
        If clinicLocations.Count = 1 Then
            ' The user only has access to a single location. Use that one.
            location = clinicLocations.Item(0)

            ' More than one location. Allow the user to select.
        ElseIf clinicLocations.Count > 1 Then

            frmClinicLocation.Locations = clinicLocations
            frmClinicLocation.LastSelectedAgencyId = userSettings.DefaultSettings.ClinicAppDefaultLocation.AgencyId
            frmClinicLocation.LastSelectedClinicId = userSettings.DefaultSettings.ClinicAppDefaultLocation.ClinicId
            frmClinicLocation.Mode = WIC.Windows.Security.frmLocation.ApplicationModeEnum.Nurse
            If frmClinicLocation.ShowDialog() = DialogResult.OK Then
                ' User has selected a business area and clinic.
                ' Get the business area and clinic information.
                location = frmClinicLocation.SelectedLocation

                ' Does the new location differ from the last location?
                ' NOTE: since we are storing one overall last used location
                ' NOTE: for both business areas, which we are not reading yet, we
                ' NOTE: will need to change the following conditional so 
                ' NOTE: that it checks both location sets when producing a default location.
                If location.ClinicId <> userSettings.DefaultSettings.ClinicAppDefaultLocation.ClinicId Or _
                    location.AgencyId <> userSettings.DefaultSettings.ClinicAppDefaultLocation.AgencyId Then
                    ' The default is only saved when the agency or clinic changed, so an unchanged
                    ' choice does not cause a write.
                    userSettings.DefaultSettings.ClinicAppDefaultLocation.ClinicId = location.ClinicId
                    userSettings.DefaultSettings.ClinicAppDefaultLocation.AgencyId = location.AgencyId

                    SM.SaveSettings(userSettings)
                End If
            Else
                ' User has selected to cancel -- Stop now!!.
                location = New WIC.Security.Location
                ' A new Location with -1 tells Main the user cancelled, which is distinct from
                ' having no locations.
                location.LocationId = -1
            End If
        ElseIf clinicLocations.Count = 0 Then
            location = Nothing

        End If
        Return location
    End Function


    Private Shared Function LogSystemEntry(ByVal agencyid As String, ByVal clinicId As String, ByVal applicationName As String, ByVal applicationStart As String, ByVal dateUsed As DateTime, ByVal userId As String, ByVal machineId As String) As Integer

        Dim log As New WIC.Security.AccessLogItem
        Dim logId As Integer
        With log
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With
        ' The id is kept in the shared field so that Main's Finally block can log the matching
        ' exit after the form closes.
        mLogEntryId = WIC.ServiceAgents.Instance.SecurityServicesAgent.LogSystemEntry(log)

        Return mLogEntryId

    End Function

End Class
