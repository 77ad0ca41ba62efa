Imports WIC.Common
Imports WIC.Security
Imports WIC.Shared
Imports WIC
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports System.Runtime.Remoting
Public Class Startup

    Private Const MessageBoxCaption As String = "Financial Management"
    Private Shared mLogEntryId As Integer
    ' Declare Functions after this block.
    Declare Function OpenIcon Lib "user32" Alias "OpenIcon" (ByVal hwnd As IntPtr) As Integer
    Declare Function SetForegroundWindow Lib "user32" Alias "SetForegroundWindow" (ByVal hwnd As IntPtr) As Integer
    <STAThread()> _
    Public Shared Sub Main()
        Try
            Dim frmFinancialManagement As frmFinancialManagement
            Dim lrtn As Long
            Dim lphWnd As Long

            Dim appManager As ApplicationManager
            Dim manager As AuthenticationManager

            ' Determine whether this application is already running.
            Dim aps() As Process
            Dim ap As Process
            SetSpriritRunMode()
            ' The list includes the current process, so UBound > 0 means at least one other copy
            ' is running.
            aps = WIC.Common.Utilities.GetProcessesByName(Process.GetCurrentProcess.ProcessName)

            ' Verify whether there is more than one instance of this application
            If UBound(aps) > 0 Then
                ' Switch the user to the running instance that has a main window.
                For Each ap In aps
                    ' Only a process with a titled main window is used. This copy shows no window
                    ' yet, so it is passed over.
                    If ap.MainWindowTitle.Trim.Length > 0 Then
                        lphWnd = ap.MainWindowHandle.ToInt32
                        Exit For
                    End If
                Next

                ' Restore the program.
                lrtn = OpenIcon(lphWnd)

                ' Activate the application.
                lrtn = SetForegroundWindow(lphWnd)

                ' End the current instance of the application.
            Else
                ' The offline check applies only when the state uses local MIMETO servers. Otherwise
                ' startup goes on without it.
                If BusinessRules.TheStateUsesLocalMIMETOServers Then
                    Dim settings As New SessionSettings
                    settings = SessionSettings.Load

                    If Not settings.IsOnLine Then
                        MsgBox("The Financial Management application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information, MessageBoxCaption)
                        Exit Sub
                    End If
                End If

                ' Remoting settings come from this application's own config file and are loaded
                ' before any manager is created.
                RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

                manager = New AuthenticationManager

                appManager = New ApplicationManager
                ' If user has access to this office, then display FM application

                'get the state office records
                Dim thestateoffice As Location = appManager.GetStateOfficeLocation(manager.Locations)

                'determine whether the user has state office access
                If Not thestateoffice Is Nothing Then

                    'The user has access, now get the permissions for that office
                    appManager.GetUserPermissions(thestateoffice.AgencyId, thestateoffice.ClinicId)

                    'Verify the user has permissions
                    If ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then
                        'additional permission barrier; only login if the user can read the main menu
                        If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.MainMenu) = True) Then
                            ' The login is recorded before Application.Run, so the entry id exists
                            ' when the exit is logged.
                            frmFinancialManagement = New frmFinancialManagement()
                            'Log the successful login of the current application
                            LogSystemEntry("", "", "Financial Managememt", Date.Now.ToString("HHmm"), Date.Now.Date, manager.CurrentUser.UserId, Utilities.GetMachineId())

                            ' Application.Run blocks until the main window closes. The exit is
                            ' then logged in Finally.
                            Application.Run(frmFinancialManagement)
                        Else
                            'error no permissions to main menu
                            MsgBox(ResourceManager.GetString(5109D, "access", MessageBoxCaption), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MessageBoxCaption)
                            Exit Sub
                        End If

                    Else 'user does not have access to this office.

                        ' A user without roles gets the same blocking rule as a user without state
                        ' office access. Main's Catch passes it to HandleStartupException.
                        Dim permissionErrorRules As New Rules
                        permissionErrorRules.Add(Rule.LevelTypeEnum.Blocking, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.FormSecurityViolation), "", "")

                        Throw New FormVerificationException(permissionErrorRules)

                    End If

                Else 'Raise an error if the user does not have access to the state office

                    Dim permissionErrorRules As New Rules
                    permissionErrorRules.Add(Rule.LevelTypeEnum.Blocking, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.FormSecurityViolation), "", "")

                    Throw New FormVerificationException(permissionErrorRules)

                End If

            End If

        Catch ex As Exception
            Utilities.HandleStartupException(ex, MessageBoxCaption)
        Finally

            ' Finally runs on every path, including Exit Sub and a handled exception. mLogEntryId
            ' is set only after a login entry was recorded, so an exit is logged only for sessions
            ' whose login was logged.
            If Startup.mLogEntryId > 0 Then
                WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemExit(Startup.mLogEntryId)
            End If

        End Try

        Application.Exit()

    End Sub
    Private Shared Function LogSystemEntry(ByVal agencyid As String, ByVal clinicId As String, ByVal applicationName As String, ByVal applicationStart As String, ByVal dateUsed As Date, ByVal userId As String, ByVal machineId As String) As Integer
        ' ------------------------------------------------------
        ' Purpose:  Creates the entry to log the system login entry
        '           and keeps the unique Log entry id
        '
        ' Accepts: string agencyId
        '          string clinicId
        '          string applicationName
        '          string applicationStart
        '          date dateUsed
        '          string userId
        '          string machineId
        '
        ' ------------------------------------------------------

        Dim accessLogItem As New AccessLogItem

        With accessLogItem
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            ' The start time is formatted as "HHmm", for example 14:05 becomes "1405". DateUsed
            ' carries only the date.
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With

        ' Create the XML given the object.
        Dim objectAsXML As String = ""
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        translator.toXML(accessLogItem, objectAsXML)

        ' Log the system startup
        Dim id As String = ""
        ' The service returns the new entry id as XML, and fromXML turns it back into a string.
        id = WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemEntry(objectAsXML)

        ' Extract the Object from XML.
        Dim accessLogItemId As String = ""
        translator = New DRALENIA.BPDS.DataAccess.Translator()
        translator.fromXML(id, accessLogItemId)

        ' Int32.Parse throws if the service reply holds no integer. Main's Catch then handles it,
        ' the main window never opens, and mLogEntryId stays 0, so no exit is logged.
        mLogEntryId = Int32.Parse(accessLogItemId)

    End Function
End Class
