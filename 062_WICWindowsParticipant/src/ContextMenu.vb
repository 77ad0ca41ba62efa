' Builds the outputs and tools context menus for the participant application and holds the shared
' procedures that carry out each menu choice. The constructor picks items by menu type and by
' application mode, and attaches one caller-supplied handler to every item. Seven of the eight
' procedures catch exceptions into a Rules collection passed in by the caller, and the clinic,
' on-site list and password procedures rethrow WebException instead. Clinic selection and password
' change both read SessionSettings and the current staff member's location, and can change the
' staff member's location, the saved default location or the thread's principal, so later calls
' see the updated session.
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Shared.Settings
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports WIC.Windows.Common
Imports WIC.Utilities.Mapping
Imports WIC.Windows.FoodInstruments
Imports WIC.Shared

''' <summary>
''' A Windows Forms context menu whose items carry no behaviour of their own; the owner passes one
''' EventHandler for all items and then calls the matching shared procedure below.
''' </summary>
Public Class ContextMenu
    Inherits System.Windows.Forms.ContextMenu

#Region " Class Level Constants "
    ''' <summary>
    ''' Placeholder inside resource string 5001 that ClearOnsiteList_Click replaces with the text of
    ''' resource 5011.
    ''' </summary>
    Private Const ReplacedText As String = "#MSG#"
#End Region

#Region " Class Level Fields "
    ''' <summary>
    ''' Shared across calls and replaced on each password change. The local MIMETO save further down
    ''' reuses this same profile.
    ''' </summary>
    Private Shared mUserProfile As UserProfile = New UserProfile
#End Region

#Region " Enumeration of ContextMenu Types "
    ''' <summary>
    ''' Only two distinct values exist: mtSystemOutputs is 0 and mtSystemTools is 1, and Outputs,
    ''' SystemOutputs, Tools and SystemTools are aliases of those two.
    ''' </summary>
    Public Enum WicMenuTypeEnum
        mtSystemOutputs
        mtSystemTools
        Outputs = mtSystemOutputs
        Tools = mtSystemTools
        SystemOutputs = mtSystemOutputs
        SystemTools = mtSystemTools
    End Enum
#End Region

#Region " Constructor "
    ''' <summary>
    ''' Every item gets the same handler e, so the handler has to tell items apart itself. An
    ''' integer cast to this enum that is neither 0 nor 1 matches no branch and leaves the menu
    ''' empty.
    ''' </summary>
    Public Sub New(ByVal wmt As WicMenuTypeEnum, ByVal e As EventHandler)

        If wmt = WicMenuTypeEnum.mtSystemOutputs Then

            ' State office and local office modes get only Reports; every other mode also gets
            ' Documents and Labels, in the order Documents, Labels, Reports.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.StateOffice Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalOffice Then
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("&Reports", e))
            Else
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("&Documents", e))
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("&Labels", e))
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("&Reports", e))
            End If
        ElseIf wmt = WicMenuTypeEnum.mtSystemTools Then

            ' Office modes get two tools items; other modes get five, adding on-site list
            ' clearing, clinic selection and household unlocking around them.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.StateOffice Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalOffice Then
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("Change &Password", e))
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("Select &Default Printers", e))
            Else
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("Clear &On-site List", e))
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("Change &Password", e))
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("Select &Clinic", e))
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("Select &Default Printers", e))
                Me.MenuItems.Add(New System.Windows.Forms.MenuItem("&Unlock Locked Household", e))
            End If
        End If
    End Sub
#End Region

#Region " ClearOnsiteList Procedure "
    ''' <summary>
    ''' Clears the on-site list for the staff member's own agency and clinic, after a permission
    ''' check and a Yes/No confirmation.
    ''' </summary>
    Public Shared Sub ClearOnsiteList_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager)
        Dim asm As New ApplicationManager
        Dim location As Location = ApplicationManager.CurrentStaffMember.Location
        ' The ResourceManager argument is replaced here with a new instance, so the messages below
        ' never come from the one the caller passed.
        resourceManager = New ResourceManager

        Try
            ' Write access to the frmIneligibleCertification feature is the permission this clear
            ' requires.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.frmIneligibleCertification) Then
                ' DefaultButton2 makes No the default button, so pressing Enter does not clear the
                ' list; only an explicit Yes reaches the service call.
                If MsgBox(resourceManager.GetString(10154), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Clear On-site List") = MsgBoxResult.Yes Then
                    ServiceAgents.Instance.ParticipantServicesAgent.ClearOnSiteList(location.AgencyId, location.ClinicId)
                End If
            Else
                ' Without permission the user sees resource 5001 with its #MSG# marker replaced by
                ' the text of resource 5011, and nothing is cleared.
                MsgBox(resourceManager.GetString(5001).Replace(ReplacedText, resourceManager.GetString(5011)), MsgBoxStyle.Exclamation, "Participant Folder")
            End If

        Catch webExcp As System.Net.WebException
            'Re-throw the web exception.
            Throw

        Catch ex As Exception
            ' Any non-network failure, including one from the service call, is recorded in
            ' brokenRules instead of propagating.
            brokenRules.Add(ex)

        End Try

    End Sub
#End Region

#Region " On Documents Click Event In WicSystemOutputMenu "
    ''' <summary>
    ''' Shows the documents form modally; errors, network ones included, go into brokenRules.
    ''' </summary>
    Public Shared Sub Documents_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager)
        Dim form As New frmGenerateDocuments
        Try
            form.ShowDialog()
            form.Dispose()

        Catch ex As Exception
            brokenRules.Add(ex)
        End Try
    End Sub
#End Region

#Region " On Labels Click Event In WicSystemOutputMenu "
    ''' <summary>
    ''' Same pattern as Documents_Click, using the labels form.
    ''' </summary>
    Public Shared Sub Lables_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager)
        Dim form As New frmGenerateLabels

        Try
            form.ShowDialog()
            form.Dispose()

        Catch ex As Exception
            brokenRules.Add(ex)


        End Try
    End Sub
#End Region

#Region " On Reports Click Event In WicSystemOutputMenu "
    ''' <summary>
    ''' Picks the report form by application mode: state office, local office, or the general report
    ''' generator for all other modes.
    ''' </summary>
    Public Shared Sub Reports_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager)

        Try
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.StateOffice Then
                Dim form As New frmStateOfficeReportList
                form.ShowDialog()
                form.Dispose()

            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalOffice Then
                Dim form As New frmReportsSelection
                form.ShowDialog()
                form.Dispose()

            Else
                Dim form As New frmGenerateReports
                ' Only the general generator is told the application mode, since it serves more
                ' than one mode.
                form.ApplicationMode = WIC.Common.Utilities.ApplicationMode
                form.ShowDialog()
                form.Dispose()

            End If

        Catch ex As Exception
            brokenRules.Add(ex)

        End Try
    End Sub
#End Region

#Region " Unlock Locked Household Procedure "
    ''' <summary>
    ''' Opens the unlock form for the staff member's agency. There is no Try block, so any exception
    ''' here reaches the caller rather than brokenRules.
    ''' </summary>
    Public Shared Sub UnlockLockedHousehold_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager)
        Dim form As New frmUnlockLockedHousehold
        Dim location As Location = ApplicationManager.CurrentStaffMember.Location
        With form
            .AgencyId = location.AgencyId
            .ShowDialog()
            .Dispose()
        End With
    End Sub
#End Region

#Region " On Select Clinic Click Event In WicSystemToolMenu "
    ''' <summary>
    ''' Lets the user pick another clinic from those in their agency, checks the clinic's status,
    ''' and only for statuses that allow it saves session settings, moves the staff member's
    ''' location and stores the new default location. displayMessage False suppresses the status
    ''' message boxes but not the status handling.
    ''' </summary>
    Public Shared Sub SelectClinic_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager, Optional ByVal displayMessage As Boolean = True)
        Dim appManager As New ApplicationManager
        Dim form As New frmChangeClinic
        Dim location As Location
        Dim appSettings As SessionSettings
        Dim importClinicClassificationWS As New WIC.Utilities.SystemManager
        Dim authManager As New AuthenticationManager

        Try

            appSettings = SessionSettings.Load
            ' Kept so the two "will not be changed" statuses can restore the staff member's
            ' clinic.
            Dim OriginalClinicId As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
            Dim IsSystemAvailable_1 As Boolean = False
            Try
                ' A ping that throws counts as unavailable rather than aborting the procedure.
                IsSystemAvailable_1 = Instance.SystemServicesAgent.PingWebService
            Catch ex As Exception
                IsSystemAvailable_1 = False
            End Try


            Dim dbHelper As DRALENIA.BPDS.DataAccess.DBHelper = Nothing
            ' A successful open connection to the local database also marks the system available,
            ' even if the ping failed.
            Dim clinicStatus As WIC.Common.Utilities.LocalDBConnectionStatus = WIC.Common.Utilities.GetConnectionToLocalDB(dbHelper)
            If clinicStatus = WIC.Common.Utilities.LocalDBConnectionStatus.Success AndAlso dbHelper.DatabaseConnection.State = ConnectionState.Open Then
                IsSystemAvailable_1 = True
            End If
            ' The probe connection is closed straight away; dbHelper may still be Nothing when the
            ' local connection failed, hence the checks.
            If Not dbHelper Is Nothing AndAlso Not dbHelper.DatabaseConnection Is Nothing Then dbHelper.DatabaseConnection.Close()


            form.ServiceSiteID = ApplicationManager.CurrentStaffMember.Location.ClinicId

            Dim localCache As New LocalReferenceData
            Dim serviceSites As New Utilities.ServiceSites
            ' Service sites come from the local reference cache, then are sorted by ServiceSiteId
            ' so the form lists them in ascending order.
            localCache.GetData(LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings, serviceSites, Nothing, False)
            serviceSites.Sort("ServiceSiteId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            Dim availableserviceSites As New Utilities.ServiceSites

            ' The empty string is passed as the second argument, taking the clinic locations from
            ' the authentication manager's list.
            Dim locations As Locations = appManager.GetClinicLocations(authManager.Locations, "")

            'Get the available clinics.
            For Each loc As Location In locations
                If loc.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId Then
                    'Add it in the list any clinics that is mapped with user agency.
                    For Each service As Utilities.ServiceSite In serviceSites
                        If loc.ClinicId = service.ServiceSiteId And loc.AgencyId = service.AgencyId Then
                            availableserviceSites.Add(service)
                        End If
                    Next
                End If
            Next

            form.ServiceSites = availableserviceSites

            If form.ShowDialog() = DialogResult.OK Then
                location = ApplicationManager.CurrentStaffMember.Location
                ' Choosing the clinic already in use, or cancelling, changes nothing and skips the
                ' status check.
                If location.ClinicId <> form.ServiceSiteID Then

                    Dim checkoutClinic As Boolean = True
                    ' The status decides IsOnLine and whether the switch goes ahead; only the two
                    ' "not available" variants stop the switch, and NotAvailable aborts it with an
                    ' exception.
                    Select Case ServiceAgents.Instance.SystemServicesAgent.GetClinicStatus(location.AgencyId, form.ServiceSiteID)
                        Case WIC.Common.ClinicStatusWithLocks.OnLine
                            'The current state MIMETO Server: online / state MIMETO Server: online.
                            appSettings.IsOnLine = True
                        Case WIC.Common.ClinicStatusWithLocks.OffLine
                            'The current state MIMETO Server: online / state MIMETO Server: Offline.
                            appSettings.IsOnLine = False
                        Case WIC.Common.ClinicStatusWithLocks.OffLineBecauseOfLocal
                            'The current state MIMETO Server: online / state MIMETO Server: offline-because-of-local.
                            appSettings.IsOnLine = False
                        Case WIC.Common.ClinicStatusWithLocks.OnLineBecauseOfLocal
                            'The current state MIMETO Server: online / state MIMETO Server: online-because-of-local.
                            If displayMessage Then MsgBox("The selected clinic is offline on another local MIMETO server.", MsgBoxStyle.Information, "Participant List")
                            appSettings.IsOnLine = True
                        ' A checked-out clinic is still selected, but the whole application is put
                        ' into read-only mode; the message names the user holding it when the
                        ' location record gives one.
                        Case WIC.Common.ClinicStatusWithLocks.CheckedOut
                            'The current state MIMETO Server: online / state MIMETO Server: checked-out.
                            Dim theLocation As Location = authManager.Locations.GetLocation(location.AgencyId, form.ServiceSiteID)
                            appSettings.IsOnLine = True
                            WIC.Common.Utilities.IsReadOnlyMode = True
                            If Not theLocation Is Nothing AndAlso Not theLocation.CheckoutUser Is Nothing AndAlso Not theLocation.CheckoutUser = "" Then
                                If displayMessage Then MsgBox("The selected clinic is checked-out by user [" & theLocation.CheckoutUser & "], the application will be open in read-only mode.", MsgBoxStyle.Information, "Participant List")
                            Else
                                If displayMessage Then MsgBox("The selected clinic is checked-out, the application will be open in read-only mode.", MsgBoxStyle.Information, "Participant List")
                            End If
                        Case WIC.Common.ClinicStatusWithLocks.OnLineWhenStateIsNotAvailable
                            'The current state MIMETO Server: online / state MIMETO Server: N/A.
                            If displayMessage Then MsgBox("The selected clinic is online and the state central server is not available." & vbCrLf & _
                                    "The clinic will not be changed.", MsgBoxStyle.Information, "Participant List")
                            ' Restores the original clinic and recomputes IsOnLine for it, and
                            ' checkoutClinic False skips the save and location update below.
                            location.ClinicId = OriginalClinicId
                            appSettings.IsOnLine = ServiceAgents.Instance.SystemServicesAgent.IsClinicOnline(location.AgencyId, location.ClinicId)
                            checkoutClinic = False
                        Case WIC.Common.ClinicStatusWithLocks.OffLineWhenLocalIsNotAvailable
                            'The current state MIMETO Server: N/A.
                            If displayMessage Then MsgBox("The selected clinic is offline and the local MIMETO server is not available." & vbCrLf & _
                                    "The clinic will not be changed.", MsgBoxStyle.Information, "Participant List")
                            location.ClinicId = OriginalClinicId
                            appSettings.IsOnLine = ServiceAgents.Instance.SystemServicesAgent.IsClinicOnline(location.AgencyId, location.ClinicId)
                            checkoutClinic = False
                        ' This plain Exception is caught by the general handler below and ends up
                        ' in brokenRules, so the clinic stays unchanged.
                        Case WIC.Common.ClinicStatusWithLocks.NotAvailable
                            'The current state MIMETO Server: N/A.
                            Throw New Exception("Neither the local nor the state server is available")
                    End Select

                    ' Session settings are saved only for states using local MIMETO servers, and
                    ' before the staff member's location is updated.
                    If checkoutClinic Then
                        'save the settings for the user.
                        If BusinessRules.TheStateUsesLocalMIMETOServers() Then
                            appSettings.Save()
                        End If

                        ' The new clinic id is written only after settings are saved, matching the
                        ' order the comment above requires.
                        location.ClinicId = form.ServiceSiteID

                        'Set the LocationId, since the user is allowed to change the agency also.
                        Dim loc As New Location
                        ' The LocationId is looked up through CurrentStaffMember.Location rather
                        ' than the local variable, then copied onto location before SetLocation
                        ' applies it.
                        loc = ServiceAgents.Instance.SecurityServicesAgent.GetLocation(ApplicationManager.CurrentStaffMember.Location.AgencyId, ApplicationManager.CurrentStaffMember.Location.ClinicId)
                        location.LocationId = loc.LocationId

                        ApplicationManager.CurrentStaffMember.SetLocation(location)

                        ' A fresh UserSettings is filled with only the new agency and clinic as
                        ' the default location and saved, so the next start opens on this clinic.
                        Dim uSettings As New UserSettings()
                        Dim manager As New WIC.Shared.Settings.SettingsManager()
                        uSettings.DefaultSettings.ClinicAppDefaultLocation.AgencyId = location.AgencyId
                        uSettings.DefaultSettings.ClinicAppDefaultLocation.ClinicId = form.ServiceSiteID
                        manager.SaveSettings(uSettings)
                    End If
                End If
            End If

        Catch webExcp As System.Net.WebException
            'Re-throw the web exception.
            Throw

        Catch ex As Exception
            ' Failures such as a bad location lookup land in brokenRules; by then the location may
            ' already hold the new clinic id.
            brokenRules.Add(ex)

        Finally
            ' The form is disposed whether or not the dialog ran or an error occurred.
            appManager = Nothing
            form.Dispose()
            form = Nothing
            importClinicClassificationWS = Nothing
            authManager = Nothing
        End Try

    End Sub
#End Region

#Region " On Select Printer Click Event In WicSystemToolMenu "
    ''' <summary>
    ''' Loads the current user's saved settings, lets the form edit only their printer settings, and
    ''' saves the whole settings object back only when the user confirms with OK.
    ''' </summary>
    Public Shared Sub SelectPrinters_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager)
        Dim form As New frmDefaultPrinters
        Dim authManager As New AuthenticationManager
        Dim manager As New WIC.Shared.Settings.SettingsManager

        Try
            Dim uSettings As WIC.Shared.Settings.UserSettings = manager.GetSettings(authManager.CurrentUser.UserId)
            form.PrinterSettings = uSettings.DefaultSettings.PrinterSettings
            If form.ShowDialog() = DialogResult.OK Then
                uSettings.DefaultSettings.PrinterSettings = form.PrinterSettings
                manager.SaveSettings(uSettings)
            End If

        Catch ex As Exception
            brokenRules.Add(ex)

        Finally
            form.Dispose()
            form = Nothing
            manager = Nothing

        End Try
    End Sub
#End Region

#Region " ChangePassword_Click Procedure "
    ''' <summary>
    ''' Changes the current user's password on the server, then keeps the in-memory user, the thread
    ''' principal and, for states using local MIMETO servers, the local or central copy in step with
    ''' it.
    ''' </summary>
    Public Shared Sub ChangePassword_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager)
        Dim appManager As New WIC.Shared.Security.AuthenticationManager
        Dim changePasswordForm As New frmSetPassword
        Dim location As Location
        ' The login id and current password are read before the dialog so the form can verify and
        ' preset them.
        Dim loginId As String = appManager.CurrentUser.UserId
        Dim theUser As New User
        Dim lsUserName As String = String.Empty

        Try

            location = ApplicationManager.CurrentStaffMember.Location

            changePasswordForm.UserId = loginId
            changePasswordForm.Password = appManager.CurrentUser.Password
            If changePasswordForm.ShowDialog() = DialogResult.OK Then
                ' The user record is fetched before the profile is changed so the new password can
                ' be put on it for rebuilding the principal.
                theUser = ServiceAgents.Instance.SecurityServicesAgent.GetUser(loginId)

                'Get current profile of users and assign name of user for whom we are setting.
                'We need to pass User ID also.
                mUserProfile = ServiceAgents.Instance.SecurityServicesAgent.GetUserProfile(loginId)
                ' The profile's previous password moves to OldPassword before the new one is set,
                ' and the set date is stored as today's short date string.
                mUserProfile.OldPassword = mUserProfile.Password
                mUserProfile.Password = changePasswordForm.Password
                mUserProfile.PasswordSetDate = Date.Today.ToShortDateString

                'Save user profile
                ServiceAgents.Instance.SecurityServicesAgent.SaveUserPassword(mUserProfile)

                theUser.Password = changePasswordForm.Password
                appManager.CurrentUser.Password = changePasswordForm.Password
                Dim uAppSettings As New SessionSettings
                uAppSettings = SessionSettings.Load

                ' Online sessions rebuild the principal with the new password at once, keeping the
                ' existing roles and location, then reset the service credentials so later calls
                ' use it.
                If uAppSettings.IsOnLine Then
                    appManager.CurrentUser = theUser
                    'Create the new staff member with the same roles.
                    'then deassociate the old staff member from the current thread and reassociate with the new staff member
                    Dim staffRoles As Roles = CType(System.Threading.Thread.CurrentPrincipal, IStaffMember).Roles
                    System.Threading.Thread.CurrentPrincipal = StaffMemberFactory.Create(theUser, staffRoles, location)
                    WIC.ServiceAgents.ServiceInstance.ResetSecurityCredentials()
                End If

                ' Settings are reloaded here rather than reusing the earlier object before
                ' deciding between the central and the local copy.
                If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() Then
                    uAppSettings = SessionSettings.Load
                    ' Offline with local MIMETO servers: the principal is rebuilt, and the central
                    ' server is updated as well if it answers a ping.
                    If uAppSettings.IsOnLine = False Then
                        'Create the new staff member with the same roles.
                        'then deassociate the old staff member from the current thread and reassociate with the new staff member
                        Dim lRoles As Roles = CType(System.Threading.Thread.CurrentPrincipal, IStaffMember).Roles
                        System.Threading.Thread.CurrentPrincipal = StaffMemberFactory.Create(theUser, lRoles, location)
                        WIC.ServiceAgents.ServiceInstance.ResetSecurityCredentials()

                        ' The central server is updated only if it answers a ping; otherwise only
                        ' the local principal changes.
                        If ServiceAgents.Instance.SystemServicesAgent.PingWebService Then

                            Dim lsAppUsr As String = ""
                            Dim lsAppPass As String = ""
                            Dim CP As New DRALENIA.BPDS.Security.CryptographicProvider()

                            WIC.Common.Utilities.GetParts(lsAppUsr, lsAppPass)

                            Dim lobjService As New WIC.ServiceAgents.SecurityServices.SecurityServices()
                            Dim lUsr As User
                            lUsr = New User
                            lUsr = New User()
                            lUsr.UserId = "batchuser"
                            lUsr.Password = "<BATCH_USER_PASSWORD>"

                            ' The central endpoint is the session's WIC services URL joined with
                            ' the file name of the proxy's default URL, so only the base address
                            ' changes.
                            lobjService.Url = System.IO.Path.Combine(uAppSettings.WicServicesURL, System.IO.Path.GetFileName(lobjService.Url))
                            lobjService.PreAuthenticate = True
                            ' -1 means the proxy waits without a time limit for the central
                            ' server.
                            lobjService.Timeout = -1
                            ' The central calls run under the batch user's credentials, not the
                            ' user whose password is changing.
                            lobjService.Credentials = WIC.Security.CredentialProvider.GetCredentials(lUsr)

                            ' The central profile arrives as XML and is turned into a UserProfile
                            ' by the translator before editing.
                            Dim lsUsr As String = lobjService.GetUserProfile(appManager.CurrentUser.UserId)

                            Dim lobjUsrProfile As New UserProfile
                            Dim lTranslator As New DRALENIA.BPDS.DataAccess.Translator
                            lTranslator.fromXML(lsUsr, CType(lobjUsrProfile, DRALENIA.BPDS.BusinessObject))

                            ' Only the password and modification time change; every other field
                            ' goes back as the central server sent it.
                            lobjUsrProfile.Password = changePasswordForm.Password
                            lobjUsrProfile.ModifyDate = System.DateTime.Now


                            lTranslator = New DRALENIA.BPDS.DataAccess.Translator
                            lsUsr = ""
                            lTranslator.toXML(lobjUsrProfile, lsUsr)

                            lobjService.SaveUserPassword(lsUsr)

                            ' The current user is replaced only after the central save call
                            ' returns, so an exception from it leaves the earlier user object in
                            ' place.
                            appManager.CurrentUser = theUser
                        End If
                    Else
                        'USE LOCAL MIMETO
                        Dim sysMgr As New Utilities.SystemManager
                        Dim con As New SqlClient.SqlConnection
                        ' The connection is opened only to check that the local database can be
                        ' reached; it is closed before the local save.
                        con = Utilities.SystemManager.GetConnectionToLocalDB()
                        If Not con Is Nothing Then
                            con.Close()
                            con.Dispose()
                            Dim secMgr As New Security.SecurityManager
                            ' The local save uses the profile already updated with the new
                            ' password.
                            secMgr.SaveUserPassword(mUserProfile)
                        End If

                    End If

                End If

            End If

        Catch webExcp As System.Net.WebException
            'Re-throw the web exception.
            Throw

        Catch ex As Exception
            ' Any non-network failure is recorded; steps already done, such as the server password
            ' save, are not undone.
            brokenRules.Add(ex)

        Finally
            changePasswordForm.Dispose()
            changePasswordForm = Nothing
            location = Nothing
        End Try

    End Sub
#End Region

End Class
