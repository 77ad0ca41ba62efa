' Starts the Reference Utility and runs its main form only when the user may use it. If another
' process of the same name is running, it brings that window forward and quits. Otherwise it
' checks offline mode, configures remoting, authenticates the user and loads permissions for the
' state office location. It then records an access-log entry and runs the form. The entry id is
' kept in a shared field, so the Finally block can log the exit once the form closes. Any
' exception is logged and passed to the shared startup handler.
Imports System.IO
Imports WIC.Shared.Security
Imports WIC.Common.SessionSettings
Imports WIC.Security
Imports System.Runtime.Remoting
Imports WIC.Common
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS

Public Class Startup
    Private Const MessageBoxCaption As String = "Reference Utility"
    ''' <summary>
    ''' Set only by LogSystemEntry from the service's reply. Main reads it in its Finally block to
    ''' log the exit.
    ''' </summary>
    Private Shared mLogEntryId As Integer

    <STAThread()> _
    Public Shared Sub Main(ByVal args() As String)
        Dim mStaffMemberFactory As New WIC.Security.StaffMemberFactory
        ' This stays 0 unless LogSystemEntry completes. The Finally block logs an exit only when
        ' it is above 0.
        mLogEntryId = 0

        Try
            WIC.Common.modDBHelper.SetSpriritRunMode()

            Dim systemProcesses As Process() = WIC.Common.Utilities.GetProcessesByName( _
                    System.Diagnostics.Process.GetCurrentProcess().ProcessName)
            Dim handle As Long
            Dim rc As Long
            Dim windowTitle As String
            ' UBound above 0 means at least two processes share this name, so another instance is
            ' already running. The loop takes the first one with a non-blank window title. If none
            ' has a title, the handle stays 0.
            If UBound(systemProcesses) > 0 Then
                For Each thisProcess As Process In systemProcesses
                    windowTitle = thisProcess.MainWindowTitle.Trim
                    If windowTitle.Length > 0 Then
                        handle = thisProcess.MainWindowHandle.ToInt32()
                        Exit For
                    End If
                Next
                ' OpenIcon restores the other window if it is minimised, and SetForegroundWindow
                ' then brings it to the front. Their return codes are not checked.
                rc = OpenIcon(handle)
                rc = SetForegroundWindow(handle)
                ' Exit Try still runs the Finally block, which logs no exit for the id of 0 set
                ' above.
                Exit Try
            End If

            ' The offline check only applies when this business rule is on. Exit Sub leaves before
            ' the remoting setup and also skips Application.Exit at the end.
            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() Then
                Dim lSettings As SessionSettings = New SessionSettings
                lSettings = SessionSettings.Load
                'if online is false, give an error message and quit the program
                If Not lSettings.IsOnLine Then
                    MsgBox("The Reference Utility application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, MessageBoxCaption)
                    Exit Sub
                End If
            End If

            ' Remoting is configured from the application's config file before the authentication
            ' and service objects below are created.
            RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

            ' Authenticate the user.
            Dim appMgr As ApplicationManager = New ApplicationManager()
            Dim authentication As AuthenticationManager = New AuthenticationManager


            ' The thread principal is set before any permission checks, built from the
            ' authenticated current user.
            Threading.Thread.CurrentPrincipal = StaffMemberFactory.Create _
                                            (authentication.CurrentUser, Nothing, Nothing)

            'Issue7354: Run utilities for State level locations. Stored the selected location as State location
            Dim lState As Location = appMgr.GetStateOfficeLocation(authentication.Locations)

            Dim lLocation As Location
            ' Without a state office location, the same fatal rule is thrown as when the user has
            ' no role. The Catch block reports it.
            If Not lState Is Nothing Then
                lLocation = lState
                ' Loads the staff member's permissions for this location's agency and clinic. The
                ' role and permission checks below depend on this call running first.
                appMgr.GetUserPermissions(lLocation.AgencyId, lLocation.ClinicId)

                ' Make sure the current staff member has a role for the selected location.
                If ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then

                    ' Make sure the current staff member has read or write permission to the Reference Files Feature.
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Full, FeatureTypeEnum.UtilitiesReferenceFiles) _
                     Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.UtilitiesReferenceFiles) Then
                        ' Indicate that the application has started.
                        LogSystemEntry("", "", MessageBoxCaption, System.DateTime.Now.ToString("HHmm"), System.DateTime.Now.Date, authentication.CurrentUser.UserId, System.Environment.MachineName.ToString)

                        ' Start the main application form.
                        Dim frmMain As New frmReferenceUtilities()
                        ' Application.Run blocks until the form closes. Only after that does the
                        ' Finally block log the exit, for example with the id that was returned
                        ' when the start was logged at "1405" for 14:05.
                        System.Windows.Forms.Application.Run(frmMain)
                    Else
                        MsgBox(WIC.Common.ResourceManager.GetString(5109, _
                            New String() {"access", MessageBoxCaption}), _
                            CType(MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MsgBoxStyle), _
                            MessageBoxCaption)
                    End If
                Else
                    Dim lRules As New Rules
                    lRules.Add(Rule.LevelTypeEnum.Fatal, WIC.Common.ResourceManager.PermissionStrings(113), "", "")
                    Throw New FormVerificationException(lRules)
                End If
            Else
                Dim lRules As New Rules
                lRules.Add(Rule.LevelTypeEnum.Fatal, WIC.Common.ResourceManager.PermissionStrings(113), "", "")
                Throw New FormVerificationException(lRules)
            End If

        Catch ex As Exception
            ' Exceptions other than BusinessObjectException are saved to the exception log. A
            ' failure while saving is swallowed, so HandleStartupException is always reached.
            If Not TypeOf ex Is DRALENIA.BPDS.BusinessObjectException Then
                Try

                    WIC.ServiceAgents.Instance.SystemServicesAgent().SaveExceptionLog(New WIC.Common.ExceptionLog(ex))
                Catch ex2 As Exception
                End Try
            End If
            WIC.Common.Utilities.HandleStartupException(ex, MessageBoxCaption)
        Finally
            Try
                ' Errors from the exit log are ignored so that shutdown still runs.
                If mLogEntryId > 0 Then ServiceInstance.SecurityServices.LogSystemExit(mLogEntryId)
            Catch ex As Exception
            End Try
        End Try
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Builds an access-log item, serialises it to XML through the Translator and sends it to the
    ''' security service. It reads the reply back into a string. The id reaches Main through
    ''' mLogEntryId, not through the return value. If the reply does not parse as an integer,
    ''' Int32.Parse throws, mLogEntryId stays 0 and the form is never started.
    ''' </summary>
    Private Shared Function LogSystemEntry(ByVal agencyid As String, ByVal clinicId As String, _
        ByVal applicationName As String, ByVal applicationStart As String, ByVal dateUsed As DateTime, _
        ByVal userId As String, ByVal machineId As String) As Integer

        Dim accessEntry As AccessLogItem = New AccessLogItem
        With accessEntry
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With

        Dim accessEntryXML As String = ""
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        translator.toXML(accessEntry, accessEntryXML)

        Dim logEntryResultXML As String = ""
        logEntryResultXML = WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemEntry(accessEntryXML)

        ' Return the value of the log entry id.
        translator = New DRALENIA.BPDS.DataAccess.Translator()
        Dim logEntryResult As String = ""
        translator.fromXML(logEntryResultXML, logEntryResult)
        mLogEntryId = Int32.Parse(logEntryResult)

    End Function

    ''' <summary>
    ''' Win32 calls used only to bring an already running instance to the front.
    ''' </summary>
    Public Declare Function OpenIcon Lib "user32" Alias "OpenIcon" (ByVal hwnd As IntPtr) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" Alias "SetForegroundWindow" (ByVal hwnd As IntPtr) As Integer
End Class
