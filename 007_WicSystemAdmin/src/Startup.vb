Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Shared
Imports WIC.Shared.Settings
Imports WIC.LocalCache
Imports WIC.Windows.Security
Imports WIC.Security
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Participant

Public Class Startup
    Private Const MessageBoxCaption As String = "WIC System Administration"
    ''' <summary>
    ''' Zero means no session entry has been logged. A nonzero value makes the Finally block record
    ''' the exit.
    ''' </summary>
    Private Shared mLogEntryId As Integer
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

    <STAThread()> _
    Shared Sub Main(ByVal args() As String)

        ' Reset so that an exit is logged only for an entry made during this run.
        mLogEntryId = 0

        Try

            WIC.Common.modDBHelper.SetSpriritRunMode()

            ' check if app is already running
            Dim pc As Process() = WIC.Common.Utilities.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
            ' The process list includes this process, so an upper bound above zero means another
            ' copy is running. That copy is brought forward and this one starts nothing.
            If UBound(pc) > 0 Then
                Dim p As Process
                ' move the focus to the first app with a winodws title
                Dim h As Long
                For Each p In pc
                    ' Only a process with a titled main window has a handle worth activating.
                    If p.MainWindowTitle.Trim.Length > 0 Then
                        h = p.MainWindowHandle.ToInt32
                        Exit For
                    End If
                Next
                Dim ret As Long
                ' OpenIcon restores a minimised window before it is brought to the front.
                ret = OpenIcon(New IntPtr(h))
                ret = SetForegroundWindow(New IntPtr(h))
            Else
                ' check to see if application is in offline mode

                If BusinessRules.TheStateUsesLocalMIMETOServers() Then
                    Dim setting As New SessionSettings
                    setting = SessionSettings.Load
                    ' check if application is offline
                    If Not setting.IsOnLine Then
                        MsgBox("The System Administration application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information, MessageBoxCaption)
                        Return
                    End If
                End If

                ' load the remoting config file
                System.Runtime.Remoting.RemotingConfiguration.Configure _
                (System.AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)


                'init the manager objects
                Dim am As New ApplicationManager
                Dim authManager As New AuthenticationManager

                ' Nothing means the user has no locations. A LocationId of -1 means the dialog was
                ' cancelled, and the application then ends quietly.
                Dim userLocation As Location = SelectAgencyLocation(authManager, am)

                ' cancel button 
                ' quit the application 
                If Not userLocation Is Nothing Then
                    If userLocation.LocationId <> -1 Then
                        am.GetUserPermissions(userLocation.AgencyId, userLocation.ClinicId)
                        ' can show form
                        '( if user has System Access Log permission)
                        If (ApplicationManager.CurrentStaffMember.HasPermission( _
                        AccessLevelTypeEnum.Full, FeatureTypeEnum.SystemAccessLog) = True) Or _
                        (ApplicationManager.CurrentStaffMember.HasPermission( _
                        AccessLevelTypeEnum.View, FeatureTypeEnum.SystemAccessLog) = True) Then
                            ' The entry is logged only after the permission check passes.
                            ' LogSystemEntry stores its id, so the Finally block logs the exit
                            ' once the form closes or throws. The start time is 24-hour HHmm, so
                            ' 14:05 gives "1405".
                            LogSystemEntry(userLocation.AgencyId, userLocation.ClinicId, "WIC System Admin", DateTime.Now.ToString("HHmm"), DateTime.Now.Date, authManager.CurrentUser.UserId, System.Environment.MachineName.ToString())

                            Dim frm As New frmSysAdmin(userLocation.AgencyId, userLocation.ClinicId)
                            Application.Run(frm)

                        Else
                            ' doesn't have permission
                            Dim errors As New Rules
                            errors.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(5108D, New String() {MessageBoxCaption}), "", "")
                            Throw New FormVerificationException(errors)
                        End If
                    End If
                Else
                    ' there is no active caseload for the user and the user does not have access to all agencies
                    Dim errors As New Rules
                    errors.Add(Rule.LevelTypeEnum.Error, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum. _
                        TheUserDoesNotHaveAccessToThisApplication), "", "")
                    Throw New FormVerificationException(errors)
                End If

            End If

        Catch ex As Exception
            ' display the error
            Utilities.HandleStartupException(ex, MessageBoxCaption)

        Finally
            ' Failures while logging the exit are swallowed so that they cannot replace an error
            ' already shown.
            Try
                ' the user has logged on and logged a system entry so remove it
                If mLogEntryId <> 0 Then
                    WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemExit(mLogEntryId)
                End If

            Catch ex As Exception

            End Try

        End Try

        ' force everything down
        Application.Exit()

    End Sub
    ''' <summary>
    ''' Returns the only location, the chosen location, a Location with LocationId -1 on cancel, or
    ''' Nothing when the user has no locations.
    ''' </summary>
    Private Shared Function SelectAgencyLocation(ByRef authenticationManager As AuthenticationManager, ByVal applicationManager As ApplicationManager) As Location

        Dim state As Location = Nothing
        Dim userLocations As Locations
        userLocations = authenticationManager.Locations
 
        If userLocations.Count = 1 Then
            ' if user only has availibility to one clinic default to that one
            state = userLocations(0)

        ElseIf userLocations.Count > 1 Then


            ' if user has accesss to multiple clinics
            ' get the clinic from the settings 
            Dim settings As New UserSettings
            Dim settingsManager As New SettingsManager

            Dim frm As New frmLocation
            ' Settings are read before the dialog opens so the last agency used is preselected.
            settings = settingsManager.GetSettings(authenticationManager.CurrentUser.UserId)
            frm.Locations = authenticationManager.Locations
            frm.LastSelectedAgencyId = settings.DefaultSettings.AgencyAppDefaultLocation.AgencyId
            frm.Mode = frmLocation.ApplicationModeEnum.SelectNonBrokerAgency
            frm.ApplicationName = "SystemAdmin"
            Dim results As DialogResult
            results = frm.ShowDialog()
            If results = DialogResult.OK Then
                state = frm.SelectedLocation

                ' Settings are saved only when the agency changed, so that agency is preselected
                ' next time.
                If state.AgencyId <> settings.DefaultSettings.AgencyAppDefaultLocation.AgencyId Then
                    settings.DefaultSettings.AgencyAppDefaultLocation.AgencyId = state.AgencyId
                    settingsManager.SaveSettings(settings)
                End If
            Else
                state = New Location
                ' user hit the cancel button 
                state.LocationId = -1
            End If

        ElseIf userLocations.Count = 0 Then
            '  fix bug 6012 no clinics might be due to system admin assignment
            ' since there is not active clinics leave this unset
            ' the system admin will take care of doing the necessary tasks
            ' inter agency edits
            ' user assignments to active clinics
            state = Nothing

        End If

        Return state

    End Function


    ''' <summary>
    ''' Sends the session start to the security service and keeps the returned id in mLogEntryId.
    ''' </summary>
    Private Shared Function LogSystemEntry(ByVal agencyid As String, ByVal clinicId As String, ByVal applicationName As String, ByVal applicationStart As String, ByVal dateUsed As Date, _
 ByVal userId As String, ByVal machineId As String) As Integer

        Dim item As New AccessLogItem
        With item
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With

        Dim f As String = ""
        Dim trans As New Translator
        ' The item travels to the service as an XML string. The reply is read back with a new
        ' Translator.
        trans.toXML(item, f)

        Dim results As String = ""
        Dim entryId As String = ""
        results = WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemEntry(f)

        trans = New Translator
        trans.fromXML(results, entryId)
        ' If the id does not parse, this throws and mLogEntryId stays 0, so no exit is logged.
        mLogEntryId = Integer.Parse(entryId)

    End Function

End Class
