' Entry point for the direct distribution desktop client. Main first hands focus to an already
' running copy, then checks online mode and inventory permissions, lets the user pick a location,
' and runs the grocery list search form until it closes. A system entry is logged just before the
' form runs, and its id in mLogEntryId lets the Finally block log the matching exit however Main
' ends. Failures are thrown as rule exceptions and shown through HandleStartupException.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Participant.Windows
Imports WIC.Common
Imports WIC.Common.ResourceManager
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports System.Runtime.Remoting

Public Class StartUp

    Private Const MessageBoxCaption As String = "Direct Distribution"

    ''' <summary>
    ''' Zero means no entry has been logged. LogSystemEntry sets it, and the Finally block in Main
    ''' reads it.
    ''' </summary>
    Private Shared mLogEntryId As Integer = 0
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As Long) As Long
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As Long) As Long
    ''' <summary>
    ''' IntPtr-typed aliases of the user32 calls, which are the ones Main uses with a process window
    ''' handle.
    ''' </summary>
    Private Declare Function OpenIconNative Lib "user32" Alias "OpenIcon" (ByVal hwnd As IntPtr) As Integer
    Private Declare Function SetForegroundWindowNative Lib "user32" Alias "SetForegroundWindow" (ByVal hwnd As IntPtr) As Integer

    <STAThread()> _
    Shared Sub Main()
        Dim lhWndtp As IntPtr
        Dim Ret As Long

        Try

            Dim proc As System.Diagnostics.Process() = WIC.Common.Utilities.GetProcessesByName((System.Diagnostics.Process.GetCurrentProcess.ProcessName))
            ' The process list includes this process, so an upper bound above zero means another
            ' copy is running. The first copy with a window title is restored and brought forward,
            ' and Exit Try goes straight to Finally with no exit to log.
            If UBound(proc) > 0 Then
                For Each p As System.Diagnostics.Process In proc
                    If p.MainWindowTitle.Trim.Length > 0 Then
                        lhWndtp = p.MainWindowHandle 'get the window handle of your app 
                        Exit For
                    End If
                Next
                Ret = OpenIconNative(lhWndtp)
                Ret = SetForegroundWindowNative(lhWndtp)  'bring your app to the front 
                Exit Try
            End If

            ' Check if using Local Server. If so, ensure we are not in offline mode
            If (BusinessRules.TheStateUsesLocalMIMETOServers = True) Then
                Dim settings As New SessionSettings()

                ' When the session settings report offline, Main leaves before any remoting setup
                ' or logging.
                settings = SessionSettings.Load()
                If settings.IsOnLine = False Then
                    MsgBox("The Direct Distribution application cannot run at this time because the WIC Session Manager is in offline mode.", MsgBoxStyle.Information, StartUp.MessageBoxCaption)
                    Exit Sub
                End If
            End If

            ' Remoting is configured from the application config file before any of the service
            ' calls below.
            RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

            Dim appManager As New ApplicationManager
            Dim authManager As New AuthenticationManager
            Dim stateLocation As Location = Nothing
            Dim frmGrocery As frmGroceryListSearch

            ' With a state office location, the user's permissions for its agency and clinic are
            ' loaded, and either Edit or View inventory access is required.
            stateLocation = appManager.GetStateOfficeLocation(authManager.Locations)
            If stateLocation IsNot Nothing Then
                appManager.GetUserPermissions(stateLocation.AgencyId, stateLocation.ClinicId)
                If Not (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.Inventory) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.Inventory)) Then
                    MsgBox(GetString(PermissionErrorMessagesTypeEnum.InsufficientPermissionForTask, "access", MessageBoxCaption), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)
                    Exit Sub
                End If
            Else
                ' Without that location, a staff member with no roles is stopped by a verification
                ' exception, which the Catch below shows to the user.
                If ApplicationManager.CurrentStaffMember Is Nothing OrElse ApplicationManager.CurrentStaffMember.Roles Is Nothing Then
                    Dim ruleList As New Rules

                    ruleList.Add(Rule.LevelTypeEnum.Verification, "No inventory location has been set for this workstation. Please contact your supervisor.", "", "")
                    Throw New BusinessObjectException(ruleList)
                End If
            End If
            ' Only a staff member with at least one role gets the location dialog, and zero roles
            ' raises a verification exception instead.
            If ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then

                Dim frm As New frmLocation

                frm.ShowDialog()

                If frm.DialogResult = DialogResult.OK Then
                    If frm.SelectedLocation IsNot Nothing Then
                        ApplicationManager.CurrentStaffMember.SetLocation(frm.SelectedLocation)
                    End If

                    ' All selections are copied from the dialog before it is disposed.
                    frmGrocery = New frmGroceryListSearch
                    frmGrocery.InventoryLocation = frm.SelectedInventoryLocation
                    frmGrocery.CurrentInventoryLocation = frm.InventoryLocation
                    frmGrocery.SelectedInventoryLocationName = frm.SelectedInventoryLocationName
                    frmGrocery.ClinicID = frm.ClinicID
                    frmGrocery.ClinicName = frm.ClinicName

                    frm.Dispose()
                    ' The start time is stamped as HHmm, so 2:05 PM gives 1405, and agency and
                    ' clinic are sent empty.
                    LogSystemEntry("", "", MessageBoxCaption, System.DateTime.Now.ToString("HHmm"), System.DateTime.Now.Date, authManager.CurrentUser.UserId, System.Environment.MachineName.ToString())

                    ' Blocks until the grocery list form closes.
                    System.Windows.Forms.Application.Run(frmGrocery)
                Else
                    frm.Dispose()
                End If
            Else
                Dim ruleList As New Rules

                ruleList.Add(Rule.LevelTypeEnum.Verification, ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.CurrentStaffMemberDoesNotHaveAnyActiveRoles), "", "")
                Throw New FormVerificationException(ruleList)
            End If
        Catch ex As Exception
            Utilities.HandleStartupException(ex, MessageBoxCaption)
        Finally

            ' Runs on every exit path, including Exit Sub and Exit Try, so an exit is logged only
            ' when an entry was.
            If mLogEntryId > 0 Then
                WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemExit(mLogEntryId)
            End If

        End Try

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Serializes an access log item to XML, sends it to the security service and parses the
    ''' returned id into mLogEntryId. Integer.Parse throws on a non-numeric reply, and that
    ''' exception reaches the Catch in Main.
    ''' </summary>
    Private Shared Function LogSystemEntry(ByVal agencyid As String, ByVal clinicId As String, ByVal applicationName As String, ByVal applicationStart As String, ByVal dateUsed As Date, ByVal userId As String, ByVal machineId As String) As Integer

        Dim logEntryItem As New AccessLogItem
        With logEntryItem
            .AgencyId = agencyid
            .ServiceSiteId = clinicId
            .ApplicationName = applicationName
            .ApplicationStart = applicationStart
            .DateUsed = dateUsed
            .UserId = userId
            .MachineId = machineId
        End With

        Dim logEntryItemString As String = ""
        Dim t As New Translator
        t.toXML(logEntryItem, logEntryItemString)

        Dim xmlResult As String = ""
        xmlResult = WIC.ServiceAgents.ServiceInstance.SecurityServices.LogSystemEntry(logEntryItemString)
        t = New Translator
        Dim sLogEntryID As String = ""
        t.fromXML(xmlResult, sLogEntryID)
        mLogEntryId = Integer.Parse(sLogEntryID)
    End Function

End Class
