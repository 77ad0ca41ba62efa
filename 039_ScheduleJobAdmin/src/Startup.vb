' Starts the application. A second copy only brings the running copy's window forward and exits.
' Otherwise it checks online mode where local MIMETO servers are used, loads remoting
' configuration and resolves the user's permissions at the state office location. Only then does
' it show the main administration form. Before the form runs, an access-log entry is written
' through the security service, and its id is kept in a shared field so the Finally block can log
' the matching exit. Failures at any step go to the shared startup exception handler.
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Common
Imports WIC.Common.ResourceManager
Imports WIC.LocalCache
Public Class Startup
    Const MessageBoxCaption As String = "Schedule Job Administration"

    ''' <summary>
    ''' Zero means no entry was logged. LogSystemEntry sets it, and Main's Finally reads it to
    ''' decide whether to log an exit.
    ''' </summary>
    Private Shared mLogEntryId As Integer
    ''' <summary>
    ''' OpenIcon restores a minimized window, and SetForegroundWindow then activates it. Both take
    ''' the other instance's main window handle.
    ''' </summary>
    Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())
        mLogEntryId = 0
        Try

            WIC.Common.modDBHelper.SetSpriritRunMode()
            Dim objProcess() As System.Diagnostics.Process
            ' The lookup is by this executable's process name, so the result also contains the
            ' current process.
            objProcess = WIC.Common.Utilities.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)

            Dim objApp As System.Diagnostics.Process
            Dim lWndHwnd As Long
            Dim lRetVal As Long
            ' UBound above zero means at least two matching processes. For example, one running
            ' copy plus this one gives two entries and UBound 1.
            If UBound(objProcess) > 0 Then
                For Each objApp In objProcess
                    ' Only a process with a non-blank window title has a usable main window. If
                    ' none qualifies, lWndHwnd stays 0 and both API calls receive a zero handle.
                    If objApp.MainWindowTitle.Trim.Length > 0 Then
                        lWndHwnd = objApp.MainWindowHandle.ToInt32
                        Exit For
                    End If
                Next objApp
                ' Restore the program.
                lRetVal = OpenIcon(lWndHwnd)

                ' Activate the application.
                lRetVal = SetForegroundWindow(lWndHwnd)
                ' Leaving here still runs Finally, but mLogEntryId is still 0, so no exit is
                ' logged.
                Exit Sub
            End If

            ' The online requirement applies only to states that use local MIMETO servers.
            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() Then
                Dim sessionSettings As New WIC.Common.SessionSettings
                sessionSettings = WIC.Common.SessionSettings.Load()

                If Not sessionSettings.IsOnLine Then
                    MsgBox("The Scheduled Job Administration application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information, MessageBoxCaption)
                    Exit Sub
                End If
            End If

            ' The remoting settings must be loaded from the application config file before the
            ' security manager objects below are created. The second argument turns ensureSecurity
            ' off.
            System.Runtime.Remoting.RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

            Dim objApplicationManager As New WIC.Shared.Security.ApplicationManager()
            Dim objAuthenticationMgr As New WIC.Shared.Security.AuthenticationManager()

            Dim stateLocation As WIC.Security.Location

            stateLocation = objApplicationManager.GetStateOfficeLocation(objAuthenticationMgr.Locations)

            ' A Nothing location means none of the user's authenticated locations is the state
            ' office. That is reported as an unauthorized-user error.
            If Not stateLocation Is Nothing Then
                'Get the permissions for the user
                objApplicationManager.GetUserPermissions(stateLocation.AgencyId, stateLocation.ClinicId)
            Else
                'Raise error if the state office is not found
                Dim objRules As New DRALENIA.BPDS.Rules()
                objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            WIC.Common.ResourceManager.PermissionStrings(WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum.UserNotAuthorized), "", "")
                Throw New DRALENIA.BPDS.FormVerificationException(objRules)
            End If

            ' Either Grant or View on Scheduled_Job_Admin is enough to open the main form. Each
            ' Run action there requires Grant on its own feature.
            If Not (WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Grant, WIC.Security.FeatureTypeEnum.Scheduled_Job_Admin) Or _
                WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.View, WIC.Security.FeatureTypeEnum.Scheduled_Job_Admin)) Then

                MsgBox(WIC.Common.ResourceManager.GetString(5109D, "access", "Schedule Job Administration Application"), MsgBoxStyle.Exclamation, MessageBoxCaption)
                Exit Sub
            End If

            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then
                ' Agency and clinic are passed empty. The start time is four-digit local time, so
                ' 14:05 gives "1405".
                LogSystemEntry("", "", _
                "Schedule Job Admin", DateTime.Now.ToString("HHmm"), _
                Date.Now.Date, objAuthenticationMgr.CurrentUser.UserId, _
                Environment.MachineName.ToString())

                Dim objfrmScheduledJobAdministration As New frmScheduledJobAdministration()
                ' Application.Run blocks until the main form closes, so the exit below is logged
                ' only after the user finishes.
                System.Windows.Forms.Application.Run(objfrmScheduledJobAdministration)
            Else
                Dim objRules As New DRALENIA.BPDS.Rules

                'Raise an error indicating that current user has not been allowed permission on this system
                objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.PermissionStrings(WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum.UserNotAuthorized), "", "")
                Throw New DRALENIA.BPDS.FormVerificationException(objRules)
            End If

        Catch ex As Exception
            WIC.Common.Utilities.HandleStartupException(ex, MessageBoxCaption)

        Finally
            'Log system exit
            If mLogEntryId > 0 Then
                ' This runs after a normal close and also after a handled exception, but only if
                ' an entry id was obtained.
                ServicesInstance.SecurityServices.LogSystemExit(mLogEntryId)
            End If
        End Try

    End Sub

    ''' <summary>
    '''     This method logs the system entry point for Schedule Job Administration
    ''' </summary>
    Private Shared Function LogSystemEntry(ByVal agencyid As String, ByVal clinicId As String, _
         ByVal applicationName As String, ByVal applicationStart As String, _
         ByVal dateUsed As Date, ByVal userId As String, ByVal machineId As String) As Integer


        ' Builds the access-log item, serializes it to XML and sends it to the security service.
        ' It then deserializes the reply to a string and parses it into mLogEntryId, which Main
        ' uses later.
        Dim objAccessLogItem As New WIC.Security.AccessLogItem
        With objAccessLogItem
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With

        'Serialize AccessLogItem object to XML
        Dim pstrAccessLogItem As String = ""
        Dim objTranslatorAccessLogItem As New DRALENIA.BPDS.DataAccess.Translator
        objTranslatorAccessLogItem.toXML(objAccessLogItem, pstrAccessLogItem)

        'Log system entry
        Dim logResponse As String = ""
        logResponse = ServicesInstance.SecurityServices.LogSystemEntry(pstrAccessLogItem)

        'DeSerialize XML into string
        Dim xmlLogId As String = ""
        Dim objLogEntryId As New DRALENIA.BPDS.DataAccess.Translator
        ' If the deserialized reply is not a valid integer, Integer.Parse throws. The exception
        ' reaches Main's Catch before the form opens, and mLogEntryId stays 0.
        objLogEntryId.fromXML(logResponse, xmlLogId)

        'Convert string to return value
        mLogEntryId = Integer.Parse(xmlLogId)
    End Function

End Class
