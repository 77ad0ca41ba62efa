' Loads the participant folder form, applies the current staff member's permissions to its tabs
' and menus, and handles several of its menu and button clicks. On load the form sets up a
' memory-mapped cache and a background worker, creates mListener, picks a help file by application
' mode, builds the toolbar drop-down menus, tints the form when offline and may set application
' read-only mode. CheckFeaturePermissions uses Modify rights to decide whether each tab's control
' can edit, and Read rights to enable each panel. All drop-down menu items go through
' ContextMenuEvents, which turns any broken rules into a FormVerificationException. Each click
' handler shows the wait cursor and sends errors to HandleException.
#Region " Imports "
Imports System.Text

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms

Imports WIC.LocalCache
Imports WIC.LocalCache.Classes
Imports WIC.ServiceAgents
Imports WIC.Participant
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Participant
Imports WIC.Windows.FoodInstruments
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Messages.AppStateListener
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Utilities.LogEventWithRules
#End Region

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Methods "

    ''' <summary>
    ''' Puts a red border around form elements that have a changed value
    ''' </summary>
    ''' <param name="col"></param>
    ''' <param name="sb"></param>
    ''' <remarks></remarks>
    Private Sub DisplayChangedValues(ByVal col As BusinessObjectCollection, ByRef sb As StringBuilder)
        Try
            ' loopCtr walks the objects in col, and loopCtr2 walks the field values of the current
            ' object.
            Dim loopCtr As Integer
            Dim loopCtr2 As Integer

            ' Iterate through all objects
            For loopCtr = 0 To col.Count - 1
                ' Iterate through all fields
                ' Example: Name, BirthDate, IsPregnant, AideId
                For loopCtr2 = 0 To col(loopCtr).FieldValues.Count - 1
                    ' Hands the current object col(loopCtr) and the same StringBuilder to
                    ' DisplayChangedValues, so any text that call appends builds up in the
                    ' caller's sb.
                    DisplayChangedValues(col(loopCtr), sb)
                Next
            Next
        Catch ex As Exception
            ' do nothing unless we want to debug this function
            ' main reason for this try-catch is for FieldValues.Count
            ' there may be objects whose mapping was not performed correctly
        End Try

    End Sub

    ''' <summary>
    ''' Needs to be internal so frmParticipantFolderAlert can call it.
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <param name="Value"></param>
    ''' <param name="Mapping"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function PropertyHasChanged(ByVal obj As BusinessObject, ByVal Value As FieldValue, ByVal Mapping As FieldMapping) As Boolean
        ' Only ToDb mappings and field type 6 can report a change. Every other field type falls
        ' through to the Return False at the end. Both sides of Or are evaluated.
        If Mapping.FieldType = DataAccess.FieldMapping.FieldTypeEnum.ToDb Or Mapping.FieldType = 6 Then
            ' Support database type bit when comparing values
            If Value.OriginalValue Is Nothing AndAlso Not obj.GetValue(Value.PropertyName) Is Nothing Then
                ' For field type 6 with no original value, a nonzero current value counts as
                ' changed. A zero falls through to Return False, so a new bit left at 0 is not
                ' highlighted.
                If Mapping.FieldType = 6 Then       ' Bit data types
                    If obj.GetValue(Value.PropertyName) <> 0 Then
                        Return True
                    End If
                Else
                    ' There is no original value.
                    ' Only highlight Properties if they are NOT blank.
                    If Mapping.PropertyType = "String" Then
                        ' With no original value, a blank current value is not a change. For
                        ' example, a String property holding "" returns False, while "Smith"
                        ' returns True.
                        If obj.GetValue(Value.PropertyName) = "" Then Return False
                    ElseIf Mapping.PropertyType = "Decimal" Then
                        If obj.GetValue(Value.PropertyName) = Decimal.Zero Then Return False
                    ElseIf Mapping.PropertyType = "Int32" Then
                        If obj.GetValue(Value.PropertyName) = 0 Then Return False
                    ElseIf Mapping.PropertyType = "Int64" Then
                        If obj.GetValue(Value.PropertyName) = 0L Then Return False
                    ElseIf Mapping.PropertyType = "Date" Then
                        ' DateTime.MinValue is treated as a blank date, so a new Date property
                        ' that was never set is not highlighted.
                        If obj.GetValue(Value.PropertyName) = DateTime.MinValue Then Return False
                    End If
                    ' Reached by a non-blank String, Decimal, Int32, Int64 or Date value, and by
                    ' any other property type with a non-Nothing value, so a new Boolean counts as
                    ' changed even when it is False.
                    Return True
                End If
            ElseIf Not Value.OriginalValue Is Nothing Then
                ' Values are compared by their ToString text, so equal numbers with different text
                ' count as changed. For example, Decimal 1.0 and 1.00 give "1.0" and "1.00". A
                ' current value of Nothing with an original present counts as changed.
                If obj.GetValue(Value.PropertyName) Is Nothing OrElse Not System.String.Equals(Value.OriginalValue.ToString(), obj.GetValue(Value.PropertyName).ToString()) Then
                    Return True
                End If
            End If
        End If
        ' Also reached when both the original and the current value are Nothing, and when the two
        ' ToString texts match.
        Return False
    End Function

    ''' <summary>
    ''' All the context menus print have a common subroutine that gets called here.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub ContextMenuEvents(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Clears rules and highlighting left over from an earlier action, so the check at the end
        ' only sees rules added by this click.
        mBrokenRules.Clear()
        ClearHalo()
        Try
            ' Picks the handler by comparing the clicked item's caption with the menu caption
            ' members. A caption that matches none of them does nothing. A sender that is not a
            ' MenuItem makes DirectCast throw InvalidCastException, which reaches HandleException
            ' below.
            Select Case DirectCast(sender, System.Windows.Forms.MenuItem).Text
                Case Is = Documents
                    WIC.Windows.Participant.ContextMenu.Documents_Click(mBrokenRules, mResourceManager)
                Case Is = Labels
                    WIC.Windows.Participant.ContextMenu.Lables_Click(mBrokenRules, mResourceManager)
                Case Is = Reports
                    WIC.Windows.Participant.ContextMenu.Reports_Click(mBrokenRules, mResourceManager)
                Case Is = ClearOnsiteList
                    WIC.Windows.Participant.ContextMenu.ClearOnsiteList_Click(mBrokenRules, mResourceManager)
                Case Is = ChangePassword
                    WIC.Windows.Participant.ContextMenu.ChangePassword_Click(mBrokenRules, mResourceManager)
                Case Is = SelectClinic
                    ' SelectClinic is the only handler given a third argument, True.
                    WIC.Windows.Participant.ContextMenu.SelectClinic_Click(mBrokenRules, mResourceManager, True)
                Case Is = SelectDefaultPrinters
                    WIC.Windows.Participant.ContextMenu.SelectPrinters_Click(mBrokenRules, mResourceManager)
                Case Is = UnlockLockedHousehold
                    WIC.Windows.Participant.ContextMenu.UnlockLockedHousehold_Click(mBrokenRules, mResourceManager)
            End Select

            ' Each handler receives mBrokenRules and may add to it. Any entry becomes a
            ' FormVerificationException, which goes to HandleException with the rest of the
            ' errors.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try

    End Sub

    ''' <summary>
    ''' This function will check what securities the current user has and disable UI elements accordingly.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CheckFeaturePermissions()
        Try
            ' Most tabs follow one pattern: without Modify rights, the control is marked
            ' view-only, and EnableControls(False) is called only if the control is still enabled.
            ' Nothing in this method sets IsViewOnly back to False for these tabs, except for
            ' nutrition contacts and health information.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.ParticipantInformation) Then
                CtlDemographics.IsViewOnly = True
                If CtlDemographics.IsEnabled Then
                    CtlDemographics.EnableControls(False)
                    CtlDemographics.IsEnabled = False
                End If
            End If

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.Vitals) Then
                If CtlHtWtBlood.IsEnabled Then
                    CtlHtWtBlood.EnableControls(False)
                    CtlHtWtBlood.IsEnabled = False
                End If
                CtlHtWtBlood.IsViewOnly = True
            End If

            ' VENA Screener
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.VenaDocument) Then
                If CtlVenaContacts.IsEnabled Then
                    CtlVenaContacts.EnableControls(False)
                    CtlVenaContacts.IsEnabled = False
                End If
                CtlVenaContacts.IsViewOnly = True
            End If

            ' Risk factors are only marked view-only. Their controls are not disabled here.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.RiskFactors) Then
                ctlRiskFactors.IsViewOnly = True
            End If

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.FoodPrescription) Then
                If CtlFoodPrescription.IsEnabled Then
                    CtlFoodPrescription.EnableControls(False)
                    CtlFoodPrescription.IsEnabled = False
                End If
                CtlFoodPrescription.IsViewOnly = True
            End If

            ' Contacts without Modify are first disabled and then re-enabled when Read is granted.
            ' A read-only user therefore keeps a working control that is flagged IsViewOnly, and a
            ' user with Modify has IsViewOnly cleared.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.Contacts) Then
                ctlNutritionContact.IsViewOnly = True
                If ctlNutritionContact.IsEnabled Then
                    ctlNutritionContact.EnableControls(False)
                    ctlNutritionContact.IsEnabled = False
                End If
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Contacts) Then
                    ctlNutritionContact.EnableControls(True)
                    ctlNutritionContact.IsEnabled = True
                End If
            Else
                ctlNutritionContact.IsViewOnly = False
            End If

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.Checks) Then
            End If

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.Immunizations) Then
                CtlImmunizations.IsViewOnly = True
                If CtlImmunizations.IsEnabled Then
                    CtlImmunizations.EnableControls(False)
                    CtlImmunizations.IsEnabled = False
                End If
            End If


            'Determine if the user can edit in the Referral Tab
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.Referrals) Then
                If ctlReferrals.IsEnabled Then
                    ctlReferrals.EnableControls(False)
                    ctlReferrals.IsEnabled = False
                End If
                ctlReferrals.IsViewOnly = True
            End If

            ' Disable and give control to control for validation (certification tab).
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.DWHealthInformation) Then
                If CtlHealthInformation.IsEnabled Then
                    CtlHealthInformation.EnableControls(False)
                    CtlHealthInformation.IsEnabled = False
                End If
            ElseIf Not IsCertificationCompleted() Then
                CtlHealthInformation.IsViewOnly = True
            Else
                CtlHealthInformation.IsViewOnly = False
            End If

            ' The income calculator image is assigned for every user, before the permission check.
            umeIncomeCalculator.Appearance.Image = mResourceManager.GetImage(24)

            ' The income calculator button is disabled when the user lacks Modify rights, or when
            ' the certification is not yet completed.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.IncomeCalculator) Then
                umeIncomeCalculator.Enabled = False
            ElseIf Not IsCertificationCompleted() Then
                Dim x As New frmIncomeCalculator
                umeIncomeCalculator.Enabled = False
            End If

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.Appointments) Then
            End If

            ' Read
            upcDemographics.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.ParticipantInformation)
            ' Each panel's Enabled value is set directly from Read rights, separately from the
            ' Modify checks above. A panel can therefore be enabled while its control is
            ' view-only, or disabled while its control stays editable.
            upcHeightWeightBlood.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Vitals)
            upcVena.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.VenaDocument)
            upcRiskFactors.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.RiskFactors)
            upcFoodPrescription.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.FoodPrescription)
            upcNutritionEducation.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Contacts)
            ' Sites that can issue EBT gate the checks history panel on UpcomingBenefits. A
            ' missing mServiceSite, or a site without EBT, uses the Checks permission instead.
            If Not (mServiceSite Is Nothing) AndAlso mServiceSite.CanIssueEbt Then
                upcChecksHistory.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.UpcomingBenefits)
            Else
                upcChecksHistory.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Checks)
            End If
            upcReferrals.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Referrals)
            upcHealthInformation.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.DWHealthInformation)
            upcIncomeHistory.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.IncomeCalculator)
            upcAppointments.Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Appointments)

        Catch ex As Exception
            ' Errors are passed on to the caller rather than shown here.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a ParticipantListItem and posts it as a participant-list state change through
    ''' mListener. mListener is created in frmParticipantFolder_Load, so calling this method before
    ''' Load has run fails with a NullReferenceException.
    ''' </summary>
    Private Sub RefreshParticipantList(Optional ByVal stateWicId As String = "")

        Dim item As ParticipantListItem = CreateParticipantListItem("")

        ' this should refresh the list so that the current participant is still highlighted.
        mListener.ApplicationStateManager.ChangeState(New ParticipantListStateEventArgs(item), Nothing)
    End Sub


    ''' <summary>
    ''' Menu items are addressed by position in the SystemTools drop-down, so reordering that menu
    ''' changes what these lines toggle. In MIMETOClinic and InventRec modes only item 0 is toggled;
    ''' the state and local office menus (Change Password, Select Default Printers) none; other modes items 0, 1 and 4.
    ''' </summary>
    Private Sub DisableSystemToolBarForMIMETO(ByVal flag As Boolean)
        If (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.MIMETOClinic) Or (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.InventRec) Then
            tbbSystemTools.DropDownMenu.MenuItems(0).Enabled = flag               ' Change Certification Status
        ElseIf Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.StateOffice Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalOffice) Then
            tbbSystemTools.DropDownMenu.MenuItems(0).Enabled = flag               ' Change Certification Status
            tbbSystemTools.DropDownMenu.MenuItems(1).Enabled = flag               ' Change Participant Status
            tbbSystemTools.DropDownMenu.MenuItems(4).Enabled = flag               ' Waiting List  
        End If
        ' The items from here on are toggled in every mode, including StateOffice and LocalOffice.
        ' They are form fields, so they are not affected by reordering the drop-down.
        miClearOnsiteList.Enabled = flag                      ' Clear onsite list
        miChangePassword.Enabled = flag                       ' Change password
        miUnlockLockedHousehold.Enabled = flag                ' Unlock Locked Household
        miScanDocument.Enabled = flag                         ' Scan Document
        miWaitingList.Enabled = flag                          ' Waiting list quick edit
        tbbWaitingList.Enabled = flag                         ' Waiting list quick view
        miWorkWithAnotherHouseholdMember.Enabled = flag       ' Work with another household member

    End Sub

#End Region

#Region "Public Events"

    Private Sub frmParticipantFolder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Show The Hour Glass.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' A local cache object, separate from the mResourceManager field created further down.
        Dim ResourceManager As MemoryMappedCache.Cache

        Try
            WIC.Common.Logger.Write("PF Load - Start")

            ' Opens the cache named "SpiritCache" and registers StateWICId with this form's window
            ' handle.
            ResourceManager = New MemoryMappedCache.Cache("SpiritCache")
            ResourceManager.Assign(StateWICId, Me.Handle)
            ' The background worker starts here and runs at the same time as the rest of Load.
            ' RunWorkerAsync throws if the worker is already busy.
            LocalBackgroundWorker.RunWorkerAsync()


            ' Must be created before RefreshParticipantList can post state changes.
            mListener = New ApplicationStateListener()

            ' Load the Help File based on the Application Mode
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WIC Then

                ' Set the help file namespace for the WIC application mode
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Diagnostics, WIC.Common.HelpIntegration.MainExecutableModeEnum.WICFolder)

            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.MIMETOClinic Then

                ' Set the help file namespace for the MIMETO clinic mode
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Diagnostics, WIC.Common.HelpIntegration.MainExecutableModeEnum.MIMETOClinicFolder)

            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.InventRec Then

                ' Only the WIC, MIMETOClinic and InventRec modes set a help namespace. Every other
                ' mode leaves HelpNamespace as it was.
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Diagnostics, WIC.Common.HelpIntegration.MainExecutableModeEnum.InventoryReceipt)

            End If

            ' Every tab control gets the same HelpProvider, so help lookups in the tabs use the
            ' namespace chosen just above.
            CtlDemographics.HelpProvider1 = HelpProvider1
            CtlHtWtBlood.HelpProvider1 = HelpProvider1
            CtlHealthInformation.HelpProvider1 = HelpProvider1
            CtlImmunizations.HelpProvider1 = HelpProvider1
            ctlIncomeHistory.HelpProvider1 = HelpProvider1
            ctlNutritionContact.HelpProvider1 = HelpProvider1
            ctlReferrals.HelpProvider1 = HelpProvider1
            ctlRiskFactors.HelpProvider1 = HelpProvider1
            CtlFIHistory.HelpProvider1 = HelpProvider1
            CtlFoodPrescription.HelpProvider1 = HelpProvider1
            CtlAppointments.HelpProvider1 = HelpProvider1
            CtlVenaContacts.HelpProvider1 = HelpProvider1

            ' Agency and clinic are copied from the staff member's location at load time. Later
            ' changes to that location are not reflected in these fields.
            mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId

            CtlDemographics.SuspendLayout()

            ' Load images into the logout, mark as certified, lock and unlock buttons
            mResourceManager = New WIC.Common.ResourceManager()
            ' mResourceManager has to exist before CheckFeaturePermissions reads image 24 from it,
            ' and before ContextMenuEvents passes it to the menu handlers.
            LoadImages()

            ' Set the context menus in the beginning of the form to increase speed
            tbbSystemOutputs.DropDownMenu = New WIC.Windows.Participant.ContextMenu(WIC.Windows.Participant.ContextMenu.WicMenuTypeEnum.SystemOutputs, AddressOf ContextMenuEvents)
            ' DisableSystemToolBarForMIMETO indexes into this menu. The items added below are
            ' appended at the end, so indexes 0, 1 and 4 are not shifted.
            tbbSystemTools.DropDownMenu = New WIC.Windows.Participant.ContextMenu(WIC.Windows.Participant.ContextMenu.WicMenuTypeEnum.SystemTools, AddressOf ContextMenuEvents)

            ' The two background-color items are always added to both menus; they are only hidden
            ' when the state uses no local MIMETO servers. Clones are added because a WinForms
            ' MenuItem can belong to only one parent menu.
            With mMIMETOPreferences
                If Not BusinessRules.TheStateUsesLocalMIMETOServers Then
                    'Hide the preference sub menu in the system tool bar
                    .miSelectBackgroundColorforOfflineClinic.Visible = False
                    .miResetBackgroundColorforOfflineClinic.Visible = False

                End If
                miSystemTools.MenuItems.Add(.miSelectBackgroundColorforOfflineClinic.CloneMenu)
                miSystemTools.MenuItems.Add(.miResetBackgroundColorforOfflineClinic.CloneMenu)
                tbbSystemTools.DropDownMenu.MenuItems.Add(.miSelectBackgroundColorforOfflineClinic.CloneMenu)
                tbbSystemTools.DropDownMenu.MenuItems.Add(.miResetBackgroundColorforOfflineClinic.CloneMenu)
            End With

            ' Shows the load time on a 12-hour clock with AM/PM. The value is not refreshed here
            ' after load.
            sbpCurrentDateTime.Text = Format$(Date.Now, "MM/dd/yyyy hh:mm tt")

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            mCurrentApplicationAreaCode = "1"

            ' Initialize the tabs and load controls
            Dim settings As New SessionSettings
            ' Load returns the settings instance that is used from here on, replacing the empty
            ' one created just above.
            settings = settings.Load()


            miChangePassword.Enabled = True

            ' An offline session tints the form with the preferred offline clinic color.
            If Not settings.IsOnLine Then Me.BackColor = mMIMETOPreferences.GetBackColorForOfflineMIMETOClinic

            ' Enable/Disable the PBF MOM menu options
            SetPbfMomMenuEnabledState()

            ' Set the clinic read-only status
            If BusinessRules.TheStateUsesLocalMIMETOServers Then

                ' The clinic status is only requested from the service when the state uses local
                ' MIMETO servers.
                Dim status = WIC.ServiceAgents.Instance.SystemServicesAgent.GetClinicStatus(ApplicationManager.CurrentStaffMember.Location.AgencyId, ApplicationManager.CurrentStaffMember.Location.ClinicId)

                ' Only a Restore status puts the application into read-only mode. When local MIMETO
                ' servers are not used, IsReadOnlyMode is left as it was.
                If status = ClinicStatusWithLocks.Restore Then
                    WIC.Common.Utilities.IsReadOnlyMode = True
                Else
                    WIC.Common.Utilities.IsReadOnlyMode = False
                End If
            End If

        Catch ex As Exception
            ' Errors are reported rather than rethrown, so the form still opens. The wait cursor
            ' set above is not reset here.
            HandleException(ex, MessageBoxCaption)
        Finally
            ' Only show the hour glass in the beginning. The tab shows the Hour Glass as required.
        End Try

        ' Logged even when loading failed, because the exception was already handled above.
        WIC.Common.Logger.Write("PF Load - Done")

    End Sub

    ''' <summary>
    ''' Every click handler below follows the same pattern: wait cursor, action, HandleException for
    ''' errors, and the default cursor restored in Finally.
    ''' </summary>
    Private Sub miCertification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCertification.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' If certification fails, the participant list is not refreshed, because the exception
            ' skips the call below.
            Certify()

            ' Refresh the Participant List
            RefreshParticipantList("")

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miToggleParticipantOnsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miToggleParticipantOnsite.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ToggleOnSite()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miScheduleAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miScheduleAppointment.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ScheduleAppointment()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miPrintParticipantAppointmentSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrintParticipantAppointmentSchedule.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            PrintAppointmentSchedule()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' SaveFocus and RestoreFocus surround the action, and RestoreFocus sits in Finally so focus
    ''' returns even after an error. Nothing happens when the certification is missing or invalid.
    ''' </summary>
    Private Sub btnAssignRiskFactors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignRiskFactors.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SaveFocus()
            If Not Participant.Certification Is Nothing AndAlso Participant.Certification.IsValid() Then
                ' A certification with a VOC document gets the VOC risk factor assignment. Any
                ' other certification gets the standard one.
                If Participant.Certification.HasVocDocument Then
                    AssignVOCRiskFactors()
                Else
                    AssignRiskFactors()
                End If
                ' Tab colors are refreshed only after a risk factor assignment succeeds.
                SetTabColors()
            End If
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
            RestoreFocus()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the button handler, this menu item calls AssignRiskFactors without checking the
    ''' certification or its VOC document.
    ''' </summary>
    Private Sub miAssignRiskFactors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAssignRiskFactors.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            AssignRiskFactors()
            SetTabColors()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Always runs the VOC assignment, whatever document the certification has.
    ''' </summary>
    Private Sub miAssignVOCRiskFactors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAssignVOCRiskFactors.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            AssignVOCRiskFactors()
            SetTabColors()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
