' Handles the participant list form's search-mode switches, menu and toolbar commands, layout on
' resize and change notices from elsewhere in the application, and keeps menu availability in step
' with the clinic's MIMETO status and read-only mode. Several menu handlers check the current
' staff member's permission before opening a modal dialog, report errors through HandleException
' and restore the cursor in Finally. StateChangeHandler patches the matching entry of
' mParticipantListItems, or rebuilds the thread principal after a staff login.
' UpdateSessionSettingsForMIMETO turns the clinic status into online and read-only flags and saves
' them, then calls DisableMenuOptionsForMIMETOIfNeeded, which reloads those settings and ends with
' DisableMenuOptionsForReadonly. The grid's selected row index is used directly as an index into
' mParticipantListItems, so grid rows and list entries must stay in the same order.
Imports WIC.Common.Utilities

Partial Public Class frmParticipantList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Variables"

#End Region

    ''' <summary>
    ''' Makes PAN the only active search criterion: the state WIC ID, household ID and demographic
    ''' groups are switched off before PAN is switched on.
    ''' </summary>
    Private Sub rbPAN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPAN.Click
        Try
            ChangeStateWicIdControlsStatus(False)
            ChangeHouseholdIdenabled(False)
            ChangeDemographicControlsStatus(False)
            ChangePANenabled(True)
        Catch ex As Exception
            HandleException(ex, Me.InitialWindowTitle)
        End Try
    End Sub

    Private Sub miEBTFoodInstrumentDisposition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEBTFoodInstrumentDisposition.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Opening the disposition search needs Manage access to EBT food instrument issuance;
            ' without it a resource message is shown and nothing opens. Finally restores the
            ' cursor whether access was granted, denied or an error occurred.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                                                              WIC.Security.AccessLevelTypeEnum.Manage, _
                                                                              WIC.Security.FeatureTypeEnum.EBTFoodInstrumentIssuance) Then
                ' Using disposes the modal search form once ShowDialog returns.
                Using EBTFoodinstrumentSearchForm As New frmEBTFoodInstrumentSearch


                    EBTFoodinstrumentSearchForm.ShowDialog()
                End Using
            Else
                MsgBox(mResourceManager.GetString(5093), MsgBoxStyle.Exclamation, Me.InitialWindowTitle)
            End If

        Catch ex As Exception
            HandleException(ex, Me.InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miManageHouseholdEBA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cursor = Cursors.WaitCursor
        Try
            MsgBox(mResourceManager.GetString(5099), MsgBoxStyle.Exclamation, Me.InitialWindowTitle)
        Catch ex As Exception
            HandleException(ex, Me.InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Minimized windows are skipped so that neither the size clamp nor the layout acts on the
    ''' minimized size.
    ''' </summary>
    Private Sub frmParticipantList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            ' The form must be at least 592 high and 794 wide. A visible details panel is placed
            ' 10 px above the status bar and the grid ends 10 px above the panel; without the
            ' panel the grid ends 10 px above the status bar. Example: a client width of 1000
            ' gives the panel and grid a width of 980.
            If Me.Height >= 592 And Me.Width >= 794 Then
                If pnlParticipantDetails.Visible Then
                    With pnlParticipantDetails
                        .Top = sbParticipantList.Top - .Height - 10
                        .Width = Me.ClientSize.Width - 20
                    End With

                    With dgParticipantList
                        .Height = pnlParticipantDetails.Top - .Top - 10
                        .Width = Me.ClientSize.Width - 20
                    End With
                Else
                    With dgParticipantList
                        .Height = sbParticipantList.Top - .Top - 10
                        .Width = Me.ClientSize.Width - 20
                    End With
                End If
            Else
                ' Smaller sizes are pushed back up to 592 by 794; changing the size raises Resize
                ' again, and that pass lays out the controls at the clamped size.
                Me.Height = 592
                Me.Width = 794
            End If

            ' The high-risk panel frames the details panel: it starts at the left edge 8 px above
            ' the panel and is 16 px wider and taller. Example: a details panel at Y 400 measuring
            ' 980 by 150 gives a frame at (0, 392) measuring 996 by 166. This step also runs after
            ' a clamp.
            If pnlHighRisk.Visible = True Then
                pnlHighRisk.Location = New Point(0, pnlParticipantDetails.Location.Y - 8)
                pnlHighRisk.Size = New Size(pnlParticipantDetails.Size.Width + 16, pnlParticipantDetails.Size.Height + 16)
            End If
        End If
    End Sub

    Private Sub frmParticipantList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (character 13) anywhere on the form starts a search. Menu states are recomputed
        ' afterwards because the participant folder options depend on whether the new list has
        ' items.
        If e.KeyChar = Chr(13) Then
            Cursor = Cursors.WaitCursor
            Try
                Search()
                DisableMenuOptionsForMIMETOIfNeeded()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub umePAN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umePAN.LostFocus

    End Sub

    Private Sub btnSaveKept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKept.Click
        Cursor = Cursors.WaitCursor
        Try

            Dim itemUpdated As Boolean = False

            ' Recording attendance needs Create access to participant appointment management.
            ' Every item in the list is sent, kept or not, so each stored appointment ends up
            ' matching its IsAppointmentKept flag, including items the user never changed.
            If (WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.ParticipantAppointmentManage)) Then

                Dim mpCodeBoolean As Boolean = False

                For Each plt As WIC.Participant.ParticipantListItem In mParticipantListItems
                    If plt.IsAppointmentKept Then
                        ' mpCodeBoolean is False for every call made here.
                        WIC.ServiceAgents.Instance.CalendarServicesAgent.MarkApptKept(plt.ApptId, mpCodeBoolean)
                    Else
                        WIC.ServiceAgents.Instance.CalendarServicesAgent.MarkApptAsUnKept(plt.ApptId)
                    End If
                Next

                ' The save button is hidden only after the whole loop succeeds. If a service call
                ' throws, the earlier items are already written, the button stays visible and the
                ' error goes to HandleException.
                MsgBox("The appointment attendance has been updated.", , Me.InitialWindowTitle)
                Me.btnSaveKept.Visible = False
            Else
                ' The denial text is resource 5001 with its #MSG# placeholder replaced by resource
                ' 5002.
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5002)), MsgBoxStyle.Exclamation, Me.InitialWindowTitle)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miScheduleAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miScheduleAppointment.Click
        ' Delegates to ScheduleAppointment; this handler adds no permission check or Try block of
        ' its own.
        ScheduleAppointment()

    End Sub

    Private Sub radExternalData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radExternalData.CheckedChanged
        ' External data search relabels the state WIC ID option with the external ID name from
        ' business rules and turns off household search. If household search was selected, the
        ' selection moves to state WIC ID, the household text is cleared and the state WIC ID
        ' controls are enabled, so a usable criterion remains.
        If radExternalData.Checked = True Then
            radStateWicID.Text = WIC.LocalCache.BusinessRules.GetExternalIDName
            If Me.radHouseholdID.Checked = True Then
                Me.radHouseholdID.Checked = False
                Me.radStateWicID.Checked = True
                Me.umeHouseholdID.Text = ""
                Me.grpStateWicID.Enabled = True
                Me.umeStateWicID.Enabled = True
            End If
            Me.grpHouseholdID.Enabled = False
            Me.radHouseholdID.Enabled = False
        Else
            ' Unchecking restores the fixed label and lets household search be chosen again; the
            ' current radio selection is not changed.
            radStateWicID.Text = "State WIC ID"
            Me.grpHouseholdID.Enabled = True
            Me.radHouseholdID.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The argument is applied directly as visibility: True shows the SSN label and box, False
    ''' hides them.
    ''' </summary>
    Private Sub HideSSN(ByVal hideSSN As Boolean)
        Try
            Me.lblSocialSecurityNumber.Visible = hideSSN
            Me.umeSocialSecurityNumber.Visible = hideSSN
        Catch ex As Exception
            HandleException(ex, Me.InitialWindowTitle)
        End Try
    End Sub

    ''' <summary>
    ''' The agency box matters only for demographic searches. Statewide lets the user pick any
    ''' agency, starting with none selected. Agency scope fixes the box to the current staff
    ''' member's agency and locks it. Local scope empties and locks it. Every other case disables
    ''' and clears it.
    ''' </summary>
    Private Sub WhereToSearchChanged()
        Try

            If radDemographics.Checked Then
                If radStatewide.Checked Then
                    ' The list is repopulated before any selection is set, so the selection
                    ' applies to the fresh items.
                    PopulateAgencyComboBox()
                    cboAgency.SelectedIndex = -1
                    cboAgency.Enabled = True
                ElseIf radAgency.Checked Then
                    PopulateAgencyComboBox()
                    cboAgency.SelectedValue = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
                    cboAgency.Enabled = False
                ElseIf radLocal.Checked Then
                    PopulateAgencyComboBox()
                    cboAgency.SelectedIndex = -1
                    cboAgency.Enabled = False
                Else
                    cboAgency.Enabled = False
                    cboAgency.SelectedIndex = -1
                End If
            Else
                cboAgency.Enabled = False
                cboAgency.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.InitialWindowTitle)
        End Try
    End Sub


    ''' <summary>
    ''' Public entry for change notices. A participant-list event in state takes priority.
    ''' sessionStateEventArgs is read only when state is Nothing or of another type, so in that case
    ''' it must be non-null. Web errors go through HandleException; other errors are only shown in a
    ''' message box.
    ''' </summary>
    Public Sub StateChangeHandler(ByVal state As WIC.Messages.AppStateListener.ParticipantListStateEventArgs, ByVal sessionStateEventArgs As WIC.Messages.AppStateListener.SessionStateEventArgs)
        Try
            'If the participant list changed, update the existing participant in the list
            If state IsNot Nothing AndAlso state.ApplicationType = WIC.Messages.AppStateListener.ApplicationTypeEnum.ParticipantList Then

                If mParticipantListItems IsNot Nothing Then

                    'check ParticipantItem is in existing list of participant
                    With CType(state.ParticipantListItem, WIC.Participant.ParticipantListItem)
                        ' Rows are matched on StateWicId by a linear search, and only the first
                        ' match is updated. A participant not in the current list is ignored, but
                        ' the grid is still refreshed.
                        Dim index As Integer = -1
                        For i As Integer = 0 To mParticipantListItems.Count - 1
                            If mParticipantListItems(i).StateWicId = .StateWicId Then
                                index = i
                                Exit For
                            End If
                        Next
                        If index <> -1 Then
                            ' The fields are copied into the existing list item in place. Only the
                            ' fields listed here change; others, such as ApptId, IsAppointmentKept
                            ' and CertificationId, keep their old values.
                            mParticipantListItems(index).FirstName = .FirstName
                            mParticipantListItems(index).MiddleInitial = .MiddleInitial
                            mParticipantListItems(index).StateWicId = .StateWicId
                            mParticipantListItems(index).HouseholdId = .HouseholdId
                            mParticipantListItems(index).LastName = .LastName
                            mParticipantListItems(index).DateOfBirth = .DateOfBirth
                            mParticipantListItems(index).AgencyId = .AgencyId
                            mParticipantListItems(index).ClinicId = .ClinicId
                            mParticipantListItems(index).SSN = .SSN
                            mParticipantListItems(index).Gender = .Gender
                            mParticipantListItems(index).LastDateToUseWicChecks = .LastDateToUseWicChecks
                            mParticipantListItems(index).WicStatus = .WicStatus
                            mParticipantListItems(index).CertEffDate = .CertEffDate
                            mParticipantListItems(index).CertEndDate = .CertEndDate
                            mParticipantListItems(index).TerminationDate = .TerminationDate
                            mParticipantListItems(index).TermReason = .TermReason

                            ' The details panel is reloaded and redrawn only while it is visible.
                            If pnlParticipantDetails.Visible = True Then
                                'Refresh data and display in details panel.
                                RefreshParticipantItem()
                                DisplayDetails()
                            End If

                        End If
                    End With

                    dgParticipantList.Refresh()
                End If

            ElseIf sessionStateEventArgs.ApplicationType = WIC.Messages.AppStateListener.ApplicationTypeEnum.LoggedInStaffMember Then

                ' After a staff login elsewhere, the thread principal is rebuilt from the event's
                ' user, roles and location, and only then are the service agents' security
                ' credentials reset.
                With CType(sessionStateEventArgs, WIC.Messages.AppStateListener.SessionStateEventArgs)

                    Dim user As WIC.Security.User = CType(.User, WIC.Security.User)
                    Dim location As WIC.Security.Location = CType(.Location, WIC.Security.Location)
                    Dim roles As WIC.Security.Roles = CType(.Roles, WIC.Security.Roles)

                    System.Threading.Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(user, roles, location)
                    WIC.ServiceAgents.ServiceInstance.ResetSecurityCredentials()
                End With
            End If

            'Update batch issue resolution on the state change.
            If state IsNot Nothing AndAlso mBatchIssueResolutionForm IsNot Nothing AndAlso mBatchIssueResolutionForm.IsDisposed = False Then
                ' This runs for any non-null state, whatever its application type, as long as the
                ' batch issue resolution form exists and has not been disposed. The form receives
                ' the item's household ID.
                mBatchIssueResolutionForm.RefreshHouseholdID(state.ParticipantListItem.householdid)
            End If


        Catch exp As Net.WebException
            Me.HandleException(exp, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub miInitialContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miInitialContact.Click
        Try
            ShowInitialContactDialog()
        Catch ex As Exception
            HandleException(ex, Me.InitialWindowTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Display initial contact dilaog
    ''' </summary>
    ''' 
    ''' <remarks>
    ''' Initial contact dialog from Menu item and Toolbar allows user to acknowledge valid auth signature or record medicaid information at Initial contact
    ''' Demographics will also be able to access this dialog upon Initial Certification
    ''' </remarks>
    Private Sub ShowInitialContactDialog()
        ' The dialog is created before Try so that Finally can always dispose it. Errors are
        ' rethrown to the caller, miInitialContact_Click, which reports them.
        Dim InitialContactDialog As New WIC.Windows.Common.frmInitialContact
        Try
            ' OrElse skips the row check when no list is loaded. The grid's selected row index is
            ' then used directly as the list index.
            If mParticipantListItems Is Nothing OrElse CurrentRowIndex() < 0 Then
                MsgBox("There is no Participant selected.", MsgBoxStyle.Exclamation, Me.InitialWindowTitle)
            Else
                'Using CurrentParticipantListIndex infront of ParticipantListItems to populate the dialog
                'with individual values instead of passing in entire array
                mParticipantListItem = mParticipantListItems(CurrentRowIndex)
                InitialContactDialog.StateWICID = mParticipantListItem.StateWicId
                InitialContactDialog.WicStatus = mParticipantListItem.WicStatus
                InitialContactDialog.LastName = mParticipantListItem.LastName
                InitialContactDialog.FirstName = mParticipantListItem.FirstName
                InitialContactDialog.MiddleName = mParticipantListItem.MiddleInitial
                Dim initialContacts As New WIC.Participant.InitialContacts
                ' Only the first initial contact returned, if any, seeds the dialog; when there
                ' are none, no current contact is set here.
                initialContacts = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetInitialContacts(mParticipantListItem.StateWicId)
                If (initialContacts IsNot Nothing AndAlso initialContacts.Count > 0) Then
                    mInitialcontact = initialContacts(0)
                    InitialContactDialog.CurrentInitialContact = mInitialcontact
                End If

                ' A CertificationId of 0 makes the dialog require a date.
                If mParticipantListItem.CertificationId = 0 Then
                    InitialContactDialog.IsDateRequired = True
                End If

                ' mInitialcontact takes the dialog's contact only on OK; any other result leaves
                ' it as loaded above.
                If InitialContactDialog.ShowDialog = DialogResult.OK Then
                    mInitialcontact = InitialContactDialog.CurrentInitialContact
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            InitialContactDialog.Dispose()
        End Try
    End Sub


    ''' <summary>
    '''   Disable client menu options for MIMETO.
    ''' </summary>
    Private Sub DisableMenuOptionsForMIMETOIfNeeded()
        ' Only online mode with local MIMETO servers is handled here. In read-only mode, write
        ' actions are disabled; the participant folder stays available only when the list has
        ' items, and breastfeeding history stays enabled. Outside read-only mode with an empty
        ' list, menu states are left as they were.
        If ApplicationMode = WIC.Common.Utilities.ApplicationModeType.OnLine Then

            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then

                If WIC.Common.Utilities.IsReadOnlyMode Then

                    Me.miToggleOnsite.Enabled = False

                    Me.miCreateNewMember.Enabled = False
                    Me.miCreateNewHousehold.Enabled = False
                    Me.tbbCreateNewHousehold.Enabled = False
                    Me.miWorkwithOnsiteGroup.Enabled = False

                    Me.miScheduleAppointment.Enabled = False

                    Me.miRescheduleBlockofAppointments.Enabled = False
                    Me.miRecordReplacementItem.Enabled = False
                    Me.miMarkAppointmentKept.Enabled = False

                    Me.tbbToggleParticipantOnsite.Enabled = False
                    Me.tbbScheduleAppointment.Enabled = False
                    Me.miScheduleAppointment.Enabled = False

                    Me.miInitialContact.Enabled = False
                    Me.tbbInitialContact.Enabled = False

                    Me.tbbCreateNewMember.Enabled = False

                    If Not mParticipantListItems Is Nothing AndAlso _
                            mParticipantListItems.Count > 0 Then
                        Me.miOpenParticipantFolder.Enabled = True
                        Me.tbbOpenParticipantFolder.Enabled = True
                    Else
                        Me.miOpenParticipantFolder.Enabled = False
                        Me.tbbOpenParticipantFolder.Enabled = False
                    End If
                    Me.miBreastfeedingItemIssuanceHistory.Enabled = True
                    Me.miClearOnsiteList.Enabled = False

                    Me.miChangePassword.Enabled = False
                    Me.miUnlockLockedHousehold.Enabled = False

                    ' False disables entries 0, 1 and 4 of the system tools dropdown.
                    DisableSystemToolBarForMIMETO(False)

                    Me.miViewAppointmentsforDate.Enabled = False
                ElseIf Not mParticipantListItems Is Nothing AndAlso _
                            mParticipantListItems.Count > 0 Then

                    ' With a non-empty list outside read-only mode, menus are re-enabled through
                    ' EnableDisableMenuItemsStatus, and the same system tools entries are turned
                    ' back on.
                    EnableDisableMenuItemsStatus(True)

                    Me.miClearOnsiteList.Enabled = True

                    Me.miChangePassword.Enabled = True
                    Me.miUnlockLockedHousehold.Enabled = True

                    DisableSystemToolBarForMIMETO(True)
                End If

                ' The settings are reloaded from storage rather than reused, so the labels reflect
                ' the value UpdateSessionSettingsForMIMETO saved just before calling this method.
                mSettings = WIC.Common.SessionSettings.Load

                If mSettings.IsOnLine Then
                    lblCheckedOut.Visible = True
                    lblCheckedOutVal.Visible = True
                Else
                    lblCheckedOut.Visible = False
                    lblCheckedOutVal.Visible = False
                End If

            Else
                ' In online mode, states without local MIMETO servers never show the checked-out
                ' labels.
                lblCheckedOut.Visible = False
                lblCheckedOutVal.Visible = False
            End If
        End If
        ' In Demo and Batch modes, the checked-out labels depend only on whether the state uses
        ' local MIMETO servers.
        If ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Demo Or ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Batch Then
            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then
                lblCheckedOut.Visible = True
                lblCheckedOutVal.Visible = True
            Else
                lblCheckedOut.Visible = False
                lblCheckedOutVal.Visible = False
            End If

        End If

        ' This runs last in every mode, so in read-only app mode its settings override those made
        ' above, including disabling the participant folder even when the list has items.
        DisableMenuOptionsForReadonly()
    End Sub

    ''' <summary>
    ''' Keyed on IsReadOnlyAppMode, a different flag from the IsReadOnlyMode checked in
    ''' DisableMenuOptionsForMIMETOIfNeeded. It switches the same set as that method's read-only
    ''' branch, except that the participant folder options are always disabled here.
    ''' </summary>
    Private Sub DisableMenuOptionsForReadonly()
        If WIC.Common.Utilities.IsReadOnlyAppMode Then
            'Disable write options in Readonly mode
            Me.miToggleOnsite.Enabled = False

            Me.miCreateNewMember.Enabled = False
            Me.miCreateNewHousehold.Enabled = False
            Me.tbbCreateNewHousehold.Enabled = False
            Me.miWorkwithOnsiteGroup.Enabled = False

            Me.miScheduleAppointment.Enabled = False

            Me.miRescheduleBlockofAppointments.Enabled = False
            Me.miRecordReplacementItem.Enabled = False
            Me.miMarkAppointmentKept.Enabled = False

            Me.tbbToggleParticipantOnsite.Enabled = False
            Me.tbbScheduleAppointment.Enabled = False
            Me.miScheduleAppointment.Enabled = False

            Me.miInitialContact.Enabled = False
            Me.tbbInitialContact.Enabled = False

            Me.tbbCreateNewMember.Enabled = False

            Me.miOpenParticipantFolder.Enabled = False
            Me.tbbOpenParticipantFolder.Enabled = False
            Me.miBreastfeedingItemIssuanceHistory.Enabled = True
            Me.miClearOnsiteList.Enabled = False

            Me.miChangePassword.Enabled = False
            Me.miUnlockLockedHousehold.Enabled = False

            DisableSystemToolBarForMIMETO(False)

            Me.miViewAppointmentsforDate.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' True enables and False disables entries 0, 1 and 4 of the system tools dropdown; entries 2
    ''' and 3 are left alone. The dropdown must hold at least five items, or the indexing throws.
    ''' </summary>
    Private Sub DisableSystemToolBarForMIMETO(ByVal flag As Boolean)
        tbbSystemTools.DropDownMenu.MenuItems(0).Enabled = flag
        tbbSystemTools.DropDownMenu.MenuItems(1).Enabled = flag
        tbbSystemTools.DropDownMenu.MenuItems(4).Enabled = flag
    End Sub

#Region "MIMETO Subroutine"

    ''' <summary>
    '''   update the session settings..
    ''' </summary>
    ''' 
    Private Sub UpdateSessionSettingsForMIMETO(ByVal TempClinicId As String)

        ' This is a no-op unless the state uses local MIMETO servers. The status is read for the
        ' current agency and clinic; TempClinicId is used only to restore the clinic when the
        ' state server is unavailable.
        If Not WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then Exit Sub

        ' The authentication manager is used only in the checked-out case, to look up the clinic's
        ' location.
        Dim oAuth As New WIC.Shared.Security.AuthenticationManager

        ' The status is read for mCurrentAgencyId and mCurrentClinicId. Checked-in, offline and
        ' offline-in-use clear read-only mode, and only checked-in is marked online. Online-in-use
        ' shows a warning but is still online and writable. Checked-out and no-local-server set
        ' online and read-only. A status outside these cases changes no flags, but the settings
        ' are still saved below.
        Select Case (WIC.ServiceAgents.Instance.SystemServicesAgent.GetClinicStatus(mCurrentAgencyId, mCurrentClinicId))
            Case WIC.Common.ClinicStatusWithLocks.CheckedIn
                mSettings.IsOnLine = True
                WIC.Common.Utilities.IsReadOnlyMode = False
                Exit Select
            Case WIC.Common.ClinicStatusWithLocks.OffLine
                mSettings.IsOnLine = False
                WIC.Common.Utilities.IsReadOnlyMode = False
                Exit Select
            Case WIC.Common.ClinicStatusWithLocks.OffLineInUse
                mSettings.IsOnLine = False
                WIC.Common.Utilities.IsReadOnlyMode = False
                Exit Select
            Case WIC.Common.ClinicStatusWithLocks.OnlineInUse
                MsgBox("The selected clinic is offline on another local MIMETO server.", 64, Me.InitialWindowTitle)
                mSettings.IsOnLine = True
                WIC.Common.Utilities.IsReadOnlyMode = False
                Exit Select
            Case WIC.Common.ClinicStatusWithLocks.CheckedOut
                ' The warning names the checkout user when the location is found and its
                ' CheckoutUser is non-empty; otherwise a generic read-only warning is shown.
                ' Read-only mode is set in both cases.
                Dim location As WIC.Security.Location = oAuth.Locations.GetLocation( _
                        mCurrentAgencyId, mCurrentClinicId)
                mSettings.IsOnLine = True
                If Not location Is Nothing AndAlso _
                    Not location.CheckoutUser Is Nothing AndAlso _
                    location.CheckoutUser <> "" Then
                    MsgBox("The selected clinic is checked-out by user [" & _
                        location.CheckoutUser & "]" & _
                        ", the application will be open in read-only mode.", 64, Me.InitialWindowTitle)

                    WIC.Common.Utilities.IsReadOnlyMode = True
                Else
                    MsgBox("The selected clinic is checked-out" & _
                            ", the application will be open in read-only mode.", 64, Me.InitialWindowTitle)
                    WIC.Common.Utilities.IsReadOnlyMode = True
                End If
                Exit Select
            Case WIC.Common.ClinicStatusWithLocks.NoStateServer
                MsgBox("The selected clinic is online and the state central server is not available." & vbCrLf & "The clinic will not be changed.")
                ' The clinic reverts to TempClinicId and its online state is queried again; the
                ' read-only flag keeps its previous value.
                mCurrentClinicId = TempClinicId
                mSettings.IsOnLine = WIC.ServiceAgents.Instance.SystemServicesAgent.IsClinicOnline(mCurrentAgencyId, mCurrentClinicId)
                Exit Select
            Case WIC.Common.ClinicStatusWithLocks.NoLocalServer
                MsgBox("The selected clinic is offline and the local MIMETO server is not available." & vbCrLf & "The application will be open in read-only mode.", 64, Me.InitialWindowTitle)
                mSettings.IsOnLine = True
                WIC.Common.Utilities.IsReadOnlyMode = True
                Exit Select
            Case WIC.Common.ClinicStatusWithLocks.NoServerAvailable
                ' This throws before the save, so the settings, title, colour and menus stay as
                ' they were, and the caller receives the exception.
                Throw New Exception("Neither the local nor the state server is available.")
        End Select

        ' The save must come before DisableMenuOptionsForMIMETOIfNeeded, because that method
        ' reloads the settings from storage to decide the checked-out labels.
        mSettings.Save()
        Me.Text = GetFormTitle()

        ' Offline clinics take the preferred MIMETO background colour; online clinics use the system
        ' control colour.
        If Not mSettings.IsOnLine Then
            Me.BackColor = mMIMETOPreferences.GetBackColorForOfflineMIMETOClinic
        Else
            Me.BackColor = SystemColors.Control
        End If

        DisableMenuOptionsForMIMETOIfNeeded()

    End Sub

    ''' <summary>
    '''   Set app mode to read only for MIMETO.
    ''' </summary>
    ''' <param name="AppMode">appMode as Utilities.ApplicationModeType -
    ''' new app mode value for Utilities.ApplicationMode</param>
    ''' <remarks>
    '''   public, accessible to AgencyOutreach module
    ''' </remarks>
    ''' 
    Public Sub SetAppModeToReadOnlyForMIMETO(ByVal AppMode As WIC.Common.Utilities.ApplicationModeType)
        ' The mode changes only when read-only mode is already set and the state uses local MIMETO
        ' servers.
        If Not WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then Exit Sub

        If WIC.Common.Utilities.IsReadOnlyMode Then
            ApplicationMode = AppMode
        End If
    End Sub

    ''' <summary>
    '''   The mMIMETOPreferences fires this event when back color is selected; the color is applied when the clinic is offline.
    ''' </summary>
    ''' <param name="pNewColor">pNewColor as Color -
    ''' Color from RetrieveBackColor</param>
    ''' 
    Private Sub MIMETOBackColorSelected(ByVal pNewColor As Color) Handles mMIMETOPreferences.MIMETOBackColorSelected
        ' The online branch is empty: online clinics keep the system control colour set by
        ' UpdateSessionSettingsForMIMETO, and only offline clinics take the new colour at once.
        If mSettings.IsOnLine Then
        Else
            Me.BackColor = pNewColor
        End If
    End Sub

    ''' <summary>
    '''   Handle the Log event from the MIMETOPreference object, and sends the info to the logger object.
    ''' </summary>
    ''' <param name="sLog">sLog as String -
    ''' String created in acmpref to be logged
    ''' 
    ''' </param>
    ''' 
    Private Sub mMIMETOPreferences_Log(ByVal sLog As String) Handles mMIMETOPreferences.Log
        ' Each log string from the preferences object is passed unchanged to the shared logger.
        WIC.Common.Logger.Write(sLog)
    End Sub

#End Region

    'Begin (DE 11213) - Potential Duplicate Participants
    'This menu item allows a user to access functionality to find/merge potentially duplicate participant records.
    Private Sub miPotentialDuplicateParticipants_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPotentialDuplicateParticipants.Click

        Cursor = Cursors.WaitCursor

        Try

            ' Opening the duplicate search needs Read access to participant creation. The form
            ' gets the participant icon and True as its second argument, and Using disposes it
            ' when its modal session ends.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                                                        WIC.Security.AccessLevelTypeEnum.Read, _
                                                                        WIC.Security.FeatureTypeEnum.NewCreateParticipant) Then
                Dim icon As System.Drawing.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Participant)
                Using frmPotDupPart As New WIC.Windows.Participant.frmPotentialDuplicateParticipants(icon, True)
                    frmPotDupPart.ShowDialog()
                End Using

            Else

                ' The denial text is resource 26812 with its format placeholder filled by the
                ' feature name.
                Dim strMessage As String = New String( _
                    mResourceManager.GetString(26812))

                strMessage = _
                    System.String.Format(strMessage, "Potential Duplicate Participants")

                MsgBox(strMessage, MsgBoxStyle.Exclamation, Me.InitialWindowTitle)

            End If

        Catch ex As System.Exception

            Me.HandleException(ex, Me.InitialWindowTitle)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub
    'End (DE 11213)

#Region "ParticipantList array Re-Arrangement Logic"

    ''' <summary>
    '''   enables the current cell to change on mouse click and also changes the
    ''' mParticipantListItem.
    ''' </summary>
    ''' <param name="i">A 32-bit integer that represents the curr row selected.
    '''   i</param>
    ''' <remarks>
    ''' </remarks>
    ''' 
    Private Sub SelectGridRow(ByVal i As Integer)
        ' The current cell is set on the first visible column of row i, because a hidden cell
        ' cannot become current. With no visible column, the grid's current cell is left
        ' unchanged. Row i must exist in the grid.
        For Each col As DataGridViewColumn In dgParticipantList.Columns

            If col.Visible Then
                dgParticipantList.CurrentCell = dgParticipantList(col.Index, i)
                Exit For
            End If
        Next

        ' A row at or past the end of the list, for example i equal to its count, clears
        ' mParticipantListItem instead of indexing past the end. mParticipantListItems must not be
        ' Nothing.
        If i < mParticipantListItems.Count Then
            mParticipantListItem = mParticipantListItems(i)
        Else
            mParticipantListItem = Nothing
        End If

    End Sub

    ''' <summary>
    '''   Finds the index of the current selected row.
    ''' </summary>
    ''' <returns>a 32-bit integer that represents the current row</returns>
    ''' <remarks>
    ''' </remarks>
    ''' 
    Private Function CurrentRowIndex() As Integer
        ' Only the first entry of SelectedRows is used. No selection, or any error reading the
        ' grid, gives -1, which ShowInitialContactDialog treats as no participant selected.
        Try
            If dgParticipantList.SelectedRows.Count = 0 Then
                Return -1
            Else
                Return dgParticipantList.SelectedRows(0).Index
            End If

        Catch ex As Exception

            Return -1

        End Try
    End Function

#End Region

End Class
