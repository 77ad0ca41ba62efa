' Starts the WIC Management Console. It hands off to an already running copy, and it refuses to
' start while the session manager is offline. It then sets up remoting and the current principal,
' and opens the main form only for staff who hold one of three permission pairs. An access-log
' entry is written just before the form opens, and its id is kept in a shared field so that the
' Finally block can log the exit once the form closes. Startup failures other than business-object
' exceptions are saved to the exception log before the common startup handler reports them.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC
Imports WIC.Shared.Security
Imports WIC.Common.Utilities
Imports WIC.Common
Imports Msg = WIC.Common.ResourceManager
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.ServiceAgents


Public Class Startup

    Private Const MessageBoxCaption As String = "WIC Management Console"

    ''' <summary>
    ''' Id the service returns for this run's access-log entry. Zero means no entry was recorded, so
    ''' no exit is logged.
    ''' </summary>
    Private Shared mLogEntryId As Integer = 0

    ''' <summary>
    ''' Win32 calls used to restore a minimized earlier copy and bring it to the front.
    ''' </summary>
    Public Declare Function OpenIcon Lib "user32" Alias "OpenIcon" (ByVal hwnd As IntPtr) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" Alias "SetForegroundWindow" (ByVal hwnd As IntPtr) As Integer

    <STAThreadAttribute()> _
    Public Shared Sub Main(ByVal args() As String)
        Try
            modDBHelper.SetSpriritRunMode()

            'Check to see if one instance of the application is already running
            Dim instancePrevious() As Diagnostics.Process = WIC.Common.Utilities.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)
            ' The process lookup includes this process too, so an upper bound above zero means at
            ' least two matches, that is, another copy is running. With a single match the bound
            ' is 0 and startup continues.
            If UBound(instancePrevious) > 0 Then
                Dim hwnd As Long
                For Each instance As Diagnostics.Process In instancePrevious
                    ' Only a process with a non-blank window title is taken as the window to show.
                    ' If none has one, the handle stays 0.
                    If instance.MainWindowTitle.Trim.Length > 0 Then
                        hwnd = instance.MainWindowHandle.ToInt32
                        Exit For
                    End If
                Next
                Dim lngRet As Long = OpenIcon(hwnd)
                lngRet = SetForegroundWindow(hwnd)
                ' Leaving the Try still runs Finally, which logs no exit because no entry was
                ' made, and then Application.Exit ends this copy.
                Exit Try
            End If

            'check SessionManager status
            If BusinessRules.TheStateUsesLocalMIMETOServers() Then
                Dim session As New SessionSettings
                session = SessionSettings.Load()
                If Not session.IsOnLine Then
                    MsgBox("The WIC Management Console application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information, MessageBoxCaption)
                    ' Exit Sub still runs Finally but skips Application.Exit.
                    Exit Sub
                End If
            End If

            ' Set the .Net Remoting configration here to match online/offline mode
            System.Runtime.Remoting.RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

            Dim appManager As New ApplicationManager
            Dim authManager As New AuthenticationManager

            Dim factory As New StaffMemberFactory
            ' The thread principal is set here so it is in place before permissions are read
            ' below.
            System.Threading.Thread.CurrentPrincipal = StaffMemberFactory.Create(authManager.CurrentUser, Nothing, Nothing)

            'call needed to set both IsReadOnlyMode and WICAppID property on applicationmanager
            Dim stateLocation As Location = appManager.GetStateOfficeLocation(authManager.Locations)

            ' With no state office location the user is rejected by a thrown exception, which the
            ' Catch below reports through the common handler.
            If stateLocation IsNot Nothing Then
                appManager.GetUserPermissions(stateLocation.AgencyId, stateLocation.ClinicId) 'put here for convenience so staff member's FoodInstrumentStatusList is refreshed

                'only users with access to General Administration permission OR OTHER ACCESS can run the Mgmt Console
                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ADMIN, WIC.Security.FeatureTypeEnum.GENERAL) Or _
                   ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.OTHER, WIC.Security.FeatureTypeEnum.GENERAL) Or _
                   ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ADMIN, WIC.Security.FeatureTypeEnum.PROCESSING) Then

                    'Log Application start
                    LogSystemEntry("", "", MessageBoxCaption, Date.Now.ToString("HHmm"), Date.Now.Date, authManager.CurrentUser.UserId, System.Environment.MachineName.ToString)

                    ' Launching and Starting the application
                    Application.Run(New frmMain)

                Else
                    MsgBox(Msg.GetString(5109, "access", MessageBoxCaption), MsgBoxStyle.Exclamation, MessageBoxCaption)
                    Exit Sub
                End If
            Else
                Dim permissionRules As New Rules
                permissionRules.Add(Rule.LevelTypeEnum.Row, Msg.PermissionStrings(Msg.PermissionErrorMessagesTypeEnum.NoUserLocation), "", "") 'permission denied
                Throw New FormVerificationException(permissionRules)
            End If

        Catch ex As System.Exception
            If Not TypeOf ex Is BusinessObjectException Then
                ' Failures while saving the log are swallowed so that the user still sees the
                ' error from HandleStartupException.
                Try
                    ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New ExceptionLog(ex))
                Catch ex1 As System.Exception
                    'eat  this exception
                End Try
            End If
            ' Use the common exception handler
            HandleStartupException(ex, MessageBoxCaption)

        Finally
            ' Runs on every path out of the Try. The exit is logged only when an entry id was
            ' stored, and errors here are ignored so that shutdown continues.
            Try
                'log exit from system
                If mLogEntryId > 0 Then WIC.ServiceAgents.ServiceInstance.SecurityServices().LogSystemExit(mLogEntryId)
            Catch ex As System.Exception
                'eat  this exception
            End Try
        End Try

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Sends the entry as XML produced by Translator and reads back the new entry's id from the XML
    ''' response, storing it in mLogEntryId rather than returning it.
    ''' </summary>
    Private Shared Function LogSystemEntry(ByVal agencyid As String, ByVal clinicId As String, ByVal applicationName As String, ByVal applicationStart As String, ByVal dateUsed As Date, ByVal userId As String, ByVal machineId As String) As Integer
        Dim aLogItem As New AccessLogItem
        With aLogItem
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With

        'save a new transaction log record
        Dim transactionXML As String = ""
        Dim xlator As New Translator
        xlator.toXML(aLogItem, transactionXML)
        Dim responseXML As String = ""
        responseXML = WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemEntry(transactionXML)

        xlator = New Translator
        Dim entryId As String = ""
        xlator.fromXML(responseXML, entryId)

        ' A non-numeric id throws here and leaves mLogEntryId at 0. The exception reaches Main's
        ' Catch, so the main form does not open.
        mLogEntryId = Integer.Parse(entryId)
    End Function
End Class
