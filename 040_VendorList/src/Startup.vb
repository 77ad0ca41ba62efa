' Decides at launch whether the vendor list window may open, and opens it when allowed. When the
' state uses local servers, an offline session stops the launch. A second running copy is restored
' and brought to the front in place of a new one. Otherwise the code loads the state office
' permissions and checks them, logs the entry, and runs frmVendorList. Failures go to
' HandleStartupException, and the Finally block logs an exit only when LogSystemEntry has stored
' an entry id in mLogEntryId.
Imports WIC.Common
Imports VendorAlerts
Imports WIC.Security
Imports System.Runtime.Remoting

Public Class StartUp
    Private Const MessageBoxCaption As String = "Vendor List"
    ''' <summary>
    ''' Set only by LogSystemEntry and read in Main's Finally block. It stays 0 on every path that
    ''' returns or throws before logging, so those paths skip LogSystemExit.
    ''' </summary>
    Private Shared mLogEntryId As Integer = 0

    ''' <summary>
    ''' Win32 calls: OpenIcon restores a minimized window and SetForegroundWindow activates it. Main
    ''' uses both to bring an instance that is already running to the front.
    ''' </summary>
    Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

    <STAThread()> _
    Public Shared Sub Main()
        Dim ProcessArray() As Process
        Dim P As Process
        Dim i As Long
        Dim winHandle As Long

        Try

            WIC.Common.modDBHelper.SetSpriritRunMode()

            ' Determine if the State Uses Local MIMETO Servers
            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() = True Then

                'Check if M2M service is online
                Dim sessionInfo As New WIC.Common.SessionSettings
                ' Load returns the settings object that replaces the freshly constructed one.
                sessionInfo = sessionInfo.Load()

                ' Keep the user out of the application when in offline mode
                If sessionInfo.IsOnline = False Then
                    MsgBox("The Vendor application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information, MessageBoxCaption)
                    Return
                End If

            End If

            ' Check if the Vendor application is already running
            ProcessArray = WIC.Common.Utilities.GetProcessesByName(Process.GetCurrentProcess.ProcessName)

            ' UBound is the last index, so this branch runs only with two or more matches. For
            ' example, two processes give UBound 1, while a single match gives UBound 0 and the
            ' application starts normally.
            If (UBound(ProcessArray) > 0) Then

                ' "Vendor application is running."
                For Each P In ProcessArray

                    ' Get the Process that has a Main Window
                    If P.MainWindowTitle.Trim.Length > 0 Then
                        ' Only the first match with a non-blank window title is used. If no match
                        ' has a title, winHandle stays 0 and the two calls below receive 0.
                        winHandle = P.MainWindowHandle.ToInt32
                        Exit For
                    End If
                Next

                ' Bring Application to top
                i = OpenIcon(winHandle)
                ' This copy then falls through to Application.Exit without logging an entry, so
                ' the existing instance is the only one left running.
                i = SetForegroundWindow(winHandle)
            Else
                ' Set Remoting Configuration
                RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

                Dim appManager As New WIC.Shared.Security.ApplicationManager
                Dim authManager As New WIC.Shared.Security.AuthenticationManager
                Dim memberFactory As New StaffMemberFactory

                ' Set the CurrentPrincipal to an instance of StaffMember that is created from the user object.
                Threading.Thread.CurrentPrincipal = StaffMemberFactory.Create(authManager.CurrentUser, Nothing, Nothing)

                ' Get the location to use the local id's for the feature permissions
                Dim loc As Location = appManager.GetStateOfficeLocation(authManager.Locations)

                ' A missing state office location becomes a FormVerificationException, which the
                ' Catch block reports.
                If Not loc Is Nothing Then

                    ' Retrieve actual permissions
                    appManager.GetUserPermissions(loc.AgencyId, loc.ClinicId)

                    ' Roles are read after GetUserPermissions has run for the location's agency
                    ' and clinic.
                    If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then

                        ' Either the SpecialAll or the View access level on VendorList is enough
                        ' to open the application.
                        If (WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.SpecialAll, FeatureTypeEnum.VendorList) Or _
                            WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.VendorList)) Then
                            'OK
                        Else
                            ' User is a member but their role does not provide the
                            ' correct access rights
                            MsgBox(ResourceManager.GetString(ResourceManager.PermissionErrorMessagesTypeEnum.INSUFFICIENT_PERMISSION_TO_EXECUTE_ACTION, "access", "Vendor Application"), MsgBoxStyle.Exclamation, MessageBoxCaption)
                            ' Returning before LogSystemEntry leaves mLogEntryId at 0, so no exit
                            ' is logged.
                            Return
                        End If
                    Else
                        ' User is not a member of appropriate Roles
                        ' to access the application
                        Dim rules As New DRALENIA.BPDS.Rules

                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Modal, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.NO_ROLES_ASSIGNED), _
                              "", "")

                        ' Having no roles is raised as an exception for the Catch block, rather
                        ' than shown directly in a message box.
                        Throw (New DRALENIA.BPDS.FormVerificationException(rules))

                    End If

                Else

                    ' Invalid State Office Agency/Clinic ID's
                    Dim rules As New DRALENIA.BPDS.Rules()
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Modal, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.NO_PERMISSIONS_FOUND), _
                              "", "")

                    Throw (New DRALENIA.BPDS.FormVerificationException(rules))

                End If

                ' Agency and clinic are sent empty. The start time is hours and minutes only, so
                ' 14:05 becomes "1405", and the date part carries no time.
                LogSystemEntry("", "", "Vendor", Now.ToString("HHmm"), Now.Date, authManager.CurrentUser.UserId, Environment.MachineName.ToString)

                Dim frmMain As New frmVendorList()
                ' Run blocks until the main form closes, and then the Finally block logs the exit.
                Application.Run(frmMain)
            End If

        Catch ex As Exception
            Utilities.HandleStartupException(ex, MessageBoxCaption)
        Finally
            ' Runs on every exit path from the Try, including the early Returns, but only calls
            ' the service after an entry id has been stored.
            If mLogEntryId > 0 Then WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemExit(mLogEntryId)
        End Try

        Application.Exit()

    End Sub

#Region "Security Manager Code - Log events to the system log"

    ''' <summary>
    ''' Builds an access record, sends it to the security service as XML, and parses the reply into
    ''' the id stored in mLogEntryId. Nothing is assigned to the function's own result.
    ''' </summary>
    Private Shared Function LogSystemEntry(ByVal agencyid As String, _
                                    ByVal clinicId As String, _
                                    ByVal applicationName As String, _
                                    ByVal applicationStart As String, _
                                    ByVal dateUsed As Date, _
                                    ByVal userId As String, _
                                    ByVal machineId As String) As Integer

        Dim AccessEntry As New AccessLogItem
        With AccessEntry
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With

        ' Translate first
        Dim axis As String = ""

        Dim tran As New DRALENIA.BPDS.DataAccess.Translator()
        ' axis receives the serialized record, which is the form the service call below accepts.
        tran.toXML(AccessEntry, axis)


        ' Log it
        Dim res As String = ""

        res = WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemEntry(axis)

        ' Now, translate back
        tran = New DRALENIA.BPDS.DataAccess.Translator()
        Dim stringId As String = ""
        tran.fromXML(res, stringId)
        ' A reply that is not an integer makes Parse throw into Main's Catch block, and
        ' mLogEntryId then stays 0.
        mLogEntryId = Integer.Parse(stringId)

    End Function

#End Region

End Class
