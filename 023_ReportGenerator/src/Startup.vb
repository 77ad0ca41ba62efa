Imports System.Runtime.Remoting
Imports System.Windows.Forms
Imports WIC.Common
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS


''********************************************************************************
'Project Name - ReportGenerator
'class Name - Startup
' Description - The main entry point for the application.
'*********************************************************************************
Public Class Startup

#Region "Constants"
    Private Const MessageBoxCaption As String = "Report Generator"
#End Region

#Region "Class Member Declarations"
    ''' <summary>
    ''' Id of the access log entry; it stays 0 until LogSystemEntry succeeds, and the Finally
    ''' block logs an exit only when it is positive.
    ''' </summary>
    Private Shared mLogEntryId As Integer
#End Region

#Region "Shared functions Member Declarations"
    'WCC022 Declaration for OpenIcon API to re-open the Application Icon
    Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
#End Region

    ' The main entry point for the application.
    <System.STAThread()> _
    Public Shared Sub Main(ByVal args() As String)

        ' Reset so a start that fails before logging never logs an exit.
        mLogEntryId = 0

        Try
            ' The list includes this process, so more than one entry means another copy is
            ' already running.
            Dim vAppProcesses() As Process = WIC.Common.Utilities.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
            Dim vProcess As Process
            Dim vHandle As Long
            Dim vReturn As Long

            'WCC022 Checks for current running process that are not minimized
            'Opens the Application if the Application is minimized
            If UBound(vAppProcesses) > 0 Then
                For Each vProcess In vAppProcesses
                    ' Only a copy with a window title is taken; if none has one, the handle
                    ' stays 0.
                    If vProcess.MainWindowTitle.Trim.Length > 0 Then
                        vHandle = vProcess.MainWindowHandle.ToInt32
                        Exit For
                    End If
                Next
                ' Restores the window if minimized and brings it forward; this copy then
                ' leaves through the Finally block without logging an exit.
                vReturn = OpenIcon(vHandle)
                vReturn = SetForegroundWindow(vHandle)
                Exit Try
            End If

            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers = True Then
                'If the state is using the local MIMETO servers, then don't allow the user to log in if the SSM is in offline mode.
                'Otherwise, the user could change some data and it would not be saved until reconnected to the MIMETO servers.
                Dim vSessionSettings As SessionSettings = New SessionSettings()
                vSessionSettings = SessionSettings.Load()
                If Not vSessionSettings.IsOnLine Then
                    MsgBox("The Report Generator application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information, MessageBoxCaption)
                    ' Exit Sub still runs the Finally block, where nothing is logged because
                    ' mLogEntryId is 0, and it skips Application.Exit.
                    Exit Sub
                End If
            End If

            'Load Startup Settings
            RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

            Dim vApplicationManager As ApplicationManager = New ApplicationManager()
            Dim vAuthenticationManager As AuthenticationManager = New AuthenticationManager()

            ' Nothing here means no office location was found for the staff member; that case
            ' raises the same missing-role warning as a staff member with no roles.
            Dim vLocation As Location = vApplicationManager.GetStateOfficeLocation(vAuthenticationManager.Locations)

            If Not vLocation Is Nothing Then
                'check the security access
                vApplicationManager.GetUserPermissions(vLocation.AgencyId, vLocation.ClinicId)

                ' A staff member with no roles gets a warning rule thrown as
                ' FormVerificationException. Otherwise either write or read-only access to
                ' report creation is enough to open the tool.
                If ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then
                    'WCC011 permission ID is WIC Report Generator
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.WIC_REPORT_CREATION_AND_MAINTENANCE) _
                        Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.WIC_REPORT_CREATION_AND_MAINTENANCE) Then
                        'log the database entry 
                        Call LogSystemEntry("" _
                                , "" _
                                , MessageBoxCaption _
                                , Date.Now().ToString("HHmm") _
                                , Date.Now.Date _
                                , vAuthenticationManager.CurrentUser.UserId _
                                , System.Environment.MachineName.ToString())
                        ' The entry is logged before the dialog opens, and ShowDialog blocks,
                        ' so the exit logged in Finally brackets the whole session.
                        Dim vReports As New frmReportTypeSelect()
                        vReports.ShowDialog()
                    Else
                        'WCC011 error message reflects the permission
                        MsgBox(ResourceManager.GetString(5109D, "access", "Report Generator Application"), MsgBoxStyle.Exclamation, MessageBoxCaption)
                        Exit Sub
                    End If
                Else
                    Dim vRules As Rules = New Rules()
                    vRules.Add(Rule.LevelTypeEnum.warning, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.UnableToFindAssignedRoleForTodaysDate), "", "")
                    Throw New FormVerificationException(vRules)
                End If
            Else
                '       No WIC office found for the staff member. Therefore, they have no permission
                '       for this application.
                Dim vRules As Rules = New Rules()

                vRules.Add(Rule.LevelTypeEnum.warning, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.UnableToFindAssignedRoleForTodaysDate), "", "")
                Throw New FormVerificationException(vRules)
            End If

        Catch ex As Exception
            ' Every failure, including the permission warnings, ends here; the Finally block
            ' still runs afterwards.
            Utilities.HandleStartupException(ex, MessageBoxCaption)
        Finally
            If mLogEntryId > 0 Then
                ServiceInstance.SecurityServices.LogSystemExit(mLogEntryId)
            End If
        End Try

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Main passes agency and clinic as empty strings and the start time as "HHmm", so 14:05
    ''' becomes "1405". The service reply is translated from XML and parsed into mLogEntryId for
    ''' Main's Finally block; a non-numeric reply throws and leaves it 0.
    ''' </summary>
    Private Shared Function LogSystemEntry(ByVal agencyid As String, ByVal clinicId As String, ByVal applicationName As String, ByVal applicationStart As String, _
                                           ByVal dateUsed As Date, ByVal userId As String, ByVal machineId As String) As Integer
        Dim accessLog As New AccessLogItem()
        With accessLog
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With
        Dim xml As String = ""
        Dim vTranslator As New DRALENIA.BPDS.DataAccess.Translator()
        vTranslator.toXML(accessLog, xml)

        Dim xResults As String = ""
        xResults = ServiceInstance.SecurityServices.LogSystemEntry(xml)
        vTranslator = New DRALENIA.BPDS.DataAccess.Translator()
        Dim vRet As String = ""
        vTranslator.fromXML(xResults, vRet)
        mLogEntryId = Integer.Parse(vRet)
    End Function

End Class
