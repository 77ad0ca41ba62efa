' Handles the participant list form's menu, grid, radio button and text box events, mostly by
' checking the current staff member's permission for a feature and then opening a dialog or
' handing off to a shared context-menu routine. Most click handlers follow one shape: show the
' wait cursor, do the work inside Try, pass any exception to HandleException with
' InitialWindowTitle, and restore the default cursor in Finally. The clinic, agency and
' service-site fields are shared state: miSelectClinic_Click refreshes them when the clinic
' changes, and the onsite-group, appointment and external-ID handlers read them. The external-ID
' handler walks a server-built list of participants one at a time, matching or requesting an ID
' for each, and then saves the whole batch in one call.
#Region " Imports "

Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess

Imports WIC.Common
Imports WIC.Common.Constants
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports WIC.Windows.Participant
Imports WIC.Windows.Calendar
Imports WIC.ServiceAgents
Imports WIC.LocalCache

#End Region

Partial Public Class frmParticipantList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Fields "

    '*****************************************************************************
    'Description: Currently Selected Participant in Listing
    'Tested:      N/A
    '*****************************************************************************

    '*****************************************************************************
    'Description: Datalist containing the results of the the Success Search
    'Tested:      N/A
    '*****************************************************************************

    '*****************************************************************************
    'Description: The Resource Manager
    'Tested:      N/A
    '*****************************************************************************

    '*****************************************************************************
    'Description: Previous Datalist containing the results of the the Success Search
    'Tested:      N/A
    '*****************************************************************************

    '*****************************************************************************
    'Description: Used to control the display of the Form's Major Error Message
    'Tested:      N/A
    '*****************************************************************************

    '*****************************************************************************
    'Description: Holds Current Clinic Id (to recognize when clinic has been changed)
    'Tested:      N/A
    '*****************************************************************************

    '*****************************************************************************
    'Description: Holds Current Agency Id (to recognize when clinic has been changed)
    'Tested:      N/A
    '*****************************************************************************

    '*****************************************************************************
    'Description: Holds the ServiceSite object for the currently selected clinid
    'Tested:      N/A
    '*****************************************************************************

#End Region

#Region " Constants "

#End Region

#Region " Properties "

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Filters keystrokes in the first-name box so only letters and the characters Utilities treats
    ''' as special get through.
    ''' </summary>
    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        ' Setting Handled to True swallows the key, so the test is negated: a letter gives Handled
        ' = False and is typed, while any key that is neither a letter nor special gives Handled =
        ' True and is dropped.
        e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Shares one filter between the participant last-name box and the authorized representative
    ''' last-name box, using the same letters-or-special rule as the first-name box.
    ''' </summary>
    Private Sub txtAuthRepLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress, txtAuthRepLastName.KeyPress
        e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' txtLastName.KeyPress is also listed in the handler above, so a keystroke in the last-name
    ''' box runs both filters; both compute the same value, so the outcome for that box does not
    ''' change.
    ''' </summary>
    Private Sub txtAuthRepFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress, txtAuthRepFirstName.KeyPress
        e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' A middle initial takes letters only, so unlike the name boxes the special characters are
    ''' rejected here.
    ''' </summary>
    Private Sub txtAuthRepMiddleinitial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepMiddleInitial.KeyPress
        ' Handled is True for any key that is not a letter, which suppresses it.
        e.Handled = Not Utilities.IsAlphaCharacter(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Opens the dialog that marks the selected participant as on site or not; the wait cursor
    ''' stays up until the dialog work returns.
    ''' </summary>
    Private Sub miToggleOnsite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miToggleOnsite.Click
        Cursor = Cursors.WaitCursor
        Try
            ShowToggleParticipantOnsiteDialog()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Walks every participant in the current agency and clinic that has no external ID, and for
    ''' each one lets the user confirm a match found in the external system or, failing that,
    ''' requests a new ID, then saves all results in one call.
    ''' </summary>
    Private Sub miAcquireMissingExternalIDs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAcquireMissingExternalIDs.Click
        Cursor = Cursors.WaitCursor

        ' ExternalSystemName decides the whole path below: names starting with "AR" or any other
        ' prefix skip both the search and the new-ID request, so only names starting with "MO"
        ' (compared after ToUpper) can change an ID.
        Try
            Dim opm As OfflineParticipantManager
            Dim ExternalSystemName As String

            'this method uses the Potential Duplicate Applicant form to both display the participant's 
            '   information and prompt the user with a list of exact/potential matches, if any.

            ExternalSystemName = BusinessRules.GetExternalSystemState()

            'Establish brand new OPM just for this process
            opm = WIC.ServiceAgents.Instance.ParticipantServicesAgent().CompileListOfParticipantsWithoutExternalID(mCurrentAgencyId, mCurrentClinicId)

            ' GotoNext advances the manager to its next participant and returns False past the
            ' last one, so each pass of the loop works on the participant the manager is currently
            ' positioned on through its LastName, FirstName, ExternalID and other members.
            Do While opm.GotoNext = True
                '' Initialize the New Potential Duplicate Applicant form.
                Dim dlgFindPotentialMatches As New frmPotentialDuplicateApplicant

                ' A fresh dialog is built on every pass so no selection or grid content carries
                ' over from the previous participant.
                dlgFindPotentialMatches.FormTitlePrefix = "External System's "
                dlgFindPotentialMatches.FormTitleSuffix = "Potential Duplicate Applicant/Participant"
                ' Starts empty, so for any system that does not run the search below, the Count
                ' check skips the dialog for this participant.
                Dim participants As New ParticipantListItems

                '' We are doing an MO only processing because AR never has ExternalIDs.
                If ExternalSystemName.ToUpper.StartsWith("AR") = True Then
                ElseIf ExternalSystemName.ToUpper.StartsWith("MO") = True Then
                    ' The MO branch relabels the duplicate-applicant dialog as a match picker: the
                    ' open-existing button becomes "Confirm &Match" and the prescreening button
                    ' becomes a request for a new ID, with the ID column titled by
                    ' BusinessRules.GetExternalIDName.
                    dlgFindPotentialMatches.DisplayGridVersion = frmPotentialDuplicateApplicant.DisplayVersion.Potential
                    dlgFindPotentialMatches.IDColumnText = BusinessRules.GetExternalIDName

                    'Override these settings to get the update process to work
                    dlgFindPotentialMatches.FormTitleSuffix = "Potential Applicant/Participant Match"
                    dlgFindPotentialMatches.OpenExistingButtonLabel = "Confirm &Match"
                    dlgFindPotentialMatches.GridLabel = "Potential Matches"

                    ' The first two search arguments are passed as empty strings, so the external
                    ' search runs only on last name, first name, short date of birth and gender.
                    dlgFindPotentialMatches.CompletePrescreeningButtonLabel = "&Request New " & BusinessRules.GetExternalIDName

                    'Call Hardcoded Search and show results to user even if only 1 result is returned
                    participants = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SearchExternalSystem("", "", opm.LastName, opm.FirstName, opm.DateOfBirth.ToShortDateString, opm.Gender)

                End If

                ' When the search finds nothing the dialog is never shown, and the MO check after
                ' this block requests a new ID straight away.
                If participants.Count > 0 Then
                    ' The sort must happen before the list goes to the dialog, because the
                    ' selected row index returned by the dialog is later used to index this same
                    ' list.
                    participants.Sort("StateWicId", SortDirection.Ascending) 'force sort so intellisearch works right
                    ' Builds the display name as "Last, First M", for example "Smith, Ann B"; with
                    ' an empty middle initial the result ends in a trailing space.
                    Dim sb As New System.Text.StringBuilder
                    With sb
                        .Append(opm.LastName)
                        .Append(", ")
                        .Append(opm.FirstName)
                        .Append(" ")
                        .Append(opm.MiddleInitial)
                    End With

                    ' These settings are applied last, so FormTitleSuffix is replaced a third
                    ' time: nine spaces followed by the participant's ListDisplay, which is what
                    ' the user actually sees.
                    With dlgFindPotentialMatches
                        .ParticipantListItems = participants
                        .lblApplicantNameValue.Text = sb.ToString
                        .lblApplicantDOBValue.Text = opm.DateOfBirth
                        .FormTitleSuffix = New String(" "c, 9) & opm.ListDisplay
                        ' With cancel turned off the user must either confirm a match or choose
                        ' the new-ID path before the loop can move to the next participant.
                        .AllowCancel = False
                    End With


                    Dim iDialogResult As DialogResult
                    iDialogResult = dlgFindPotentialMatches.ShowDialog()

                    ' An ID is copied only when the dialog returns OK and a row is selected; any
                    ' other result leaves ExternalID as it was, so the blank check below treats it
                    ' as no match.
                    If iDialogResult = System.Windows.Forms.DialogResult.OK Then
                        If dlgFindPotentialMatches.SelectedIndex <> -1 Then
                            ' SelectedIndex points into the sorted list, for example index 2 picks
                            ' the third row by StateWicId, and that row's ExternalID is written
                            ' onto the current participant in the manager.
                            opm.ExternalID = participants(dlgFindPotentialMatches.SelectedIndex).ExternalID
                        End If
                    End If

                End If

                'Determine if the user chose No Match or just had none to find
                If ExternalSystemName.ToUpper.StartsWith("MO") = True And opm.ExternalID.Trim.Length = 0 Then

                    'Assign new DCN
                    opm.ExternalID = WIC.ServiceAgents.Instance.ParticipantServicesAgent().InsertNewParticipantAndReturnDCN(opm.LastName, opm.FirstName, opm.MiddleInitial, opm.SSN, opm.Gender, opm.DateOfBirth, opm.RaceEthnicity, opm.Language1)

                End If
            Loop

            'Even if no ExternalIDs were assigned, caller has to pick somehow that a completed process has ocurred
            WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveExternalIDs(opm)

            ' Count is the number of participants the manager was built with, so the message
            ' reports how many were processed, not how many actually received an ID.
            If opm.Count = 0 Then
                MessageBox.Show("There are no Participants without an External ID in this Clinic.", "Acquire All Missing External IDs", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show(opm.Count & " Participant(s) had the External ID Acquisition reprocessed.", "Acquire All Missing External IDs", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' One handler for all seven search-scope radio buttons. CheckedChanged fires for the button
    ''' being unchecked as well as the one being checked, so WhereToSearchChanged usually runs twice
    ''' per switch.
    ''' </summary>
    Private Sub WhereToSearch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDemographics.CheckedChanged, radStatewide.CheckedChanged, radLocal.CheckedChanged, radAgency.CheckedChanged, radOnSite.CheckedChanged, radAppointmentsForToday.CheckedChanged, radExternalData.CheckedChanged
        Try
            WhereToSearchChanged()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the waiting list dialog through ShowWaitingListDialog; exceptions are reported rather
    ''' than allowed to leave the event.
    ''' </summary>
    Private Sub miWaitList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miWaitList.Click
        Cursor = Cursors.WaitCursor
        Try
            ShowWaitingListDialog()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The dialog is created outside Try so the Finally block can always dispose it, even when
    ''' ShowDialog throws.
    ''' </summary>
    Private Sub miDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDocuments.Click
        Cursor = Cursors.WaitCursor
        Dim dlgReportSelection As New frmGenerateDocuments
        Try
            dlgReportSelection.ShowDialog()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
            dlgReportSelection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the label generation dialog modally.
    ''' </summary>
    Private Sub miLabels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miLabels.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim dlg As New frmGenerateLabels
            dlg.ShowDialog()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Picks one of three report screens by application mode: state office requires Update on
    ''' ReportsRun, local mode opens its selection screen with no permission check, and every other
    ''' mode requires Update on Reports.
    ''' </summary>
    Private Sub miReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miReports.Click
        Cursor = Cursors.WaitCursor

        Dim oApplicationMgr As New WIC.Shared.Security.ApplicationManager
        Try
            If Utilities.ApplicationMode = Utilities.ApplicationModeType.StateOffice Then

                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.ReportsRun) Then
                    Dim dlg As New frmStateOfficeReportList
                    dlg.ShowDialog()
                    dlg.Dispose()
                Else
                    ' Resource message 5109 is filled with the words "Generate" and "Reports" and
                    ' shown with the form's caption when the permission is missing.
                    MsgBox(WIC.Common.ResourceManager.GetString(New Decimal(5109), New String() {"Generate", "Reports"}), _
                    MsgBoxStyle.Exclamation, Me.Text)
                End If

            ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.Local Then
                ' Local mode is the one branch that opens a report screen without checking a
                ' permission first.
                Dim dlgReportSelection As New frmReportsSelection
                dlgReportSelection.ShowDialog()
                dlgReportSelection.Dispose()
            Else
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Reports) Then

                    'Open New Generation Reports Form
                    Dim dlgGenerateReports As New frmGenerateReports
                    ' The generic report form is told the current application mode because this
                    ' branch covers every mode other than state office and local.
                    dlgGenerateReports.ApplicationMode = Utilities.ApplicationMode
                    dlgGenerateReports.ShowDialog()
                    dlgGenerateReports.Dispose()

                Else
                    MsgBox(WIC.Common.ResourceManager.GetString(New Decimal(5109), New String() {"Generate", "Reports"}), _
                    MsgBoxStyle.Exclamation, Me.Text)
                End If

            End If

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clears the on-site list through the shared context-menu routine, but only for staff with
    ''' Update access to support functions.
    ''' </summary>
    Private Sub miClearOnsiteList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miClearOnsiteList.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Broken rules are cleared first so the shared routine starts with an empty collection
            ' and no rules are left over from an earlier action.
            mBrokenRules.Clear()

            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.SupportFunctions) Then
                WIC.Windows.Participant.ContextMenu.ClearOnsiteList_Click(mBrokenRules, mResourceManager)
            Else
                ' Message 5001 is a template whose #MSG# placeholder is replaced with
                ' ClearOnSitePermissionMessage.
                MsgBox(mResourceManager.GetString(New Decimal(5001)).Replace("#MSG#", ClearOnSitePermissionMessage), MsgBoxStyle.Exclamation, Text)
            End If

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Delegates password change to the shared context-menu routine after clearing broken rules.
    ''' </summary>
    Private Sub miChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miChangePassword.Click
        Cursor = Cursors.WaitCursor

        Try
            mBrokenRules.Clear()
            WIC.Windows.Participant.ContextMenu.ChangePassword_Click(mBrokenRules, mResourceManager)
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a clinic and, only if the clinic really changed, resets the form so
    ''' nothing from the old clinic's list, details panel or service site remains.
    ''' </summary>
    Private Sub miSelectClinic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelectClinic.Click
        Cursor = Cursors.WaitCursor
        Try
            mBrokenRules.Clear()

            ' The previous id is captured before the selection dialog runs, because the dialog may
            ' change the staff member's location and the comparison below needs the old value.
            Dim oPrevClinicId As String = mCurrentClinicId
            ' The clinic id is reread from the staff member's location rather than from the
            ' dialog, so a cancelled selection yields the same id and the block below is skipped.
            WIC.Windows.Participant.ContextMenu.SelectClinic_Click(mBrokenRules, mResourceManager, True)

            'Event when user cancels on Selection Form, so test for clinic change
            mCurrentClinicId = ApplicationManager.CurrentStaffMember.Location.ClinicId

            ' Everything inside runs only on a real change, for example moving from clinic "A" to
            ' clinic "B"; reselecting "A" leaves the current list and settings untouched.
            If mCurrentClinicId <> oPrevClinicId Then

                'clear the list
                ClearParticipantListDatagrid()

                'clear the Participant Details panel if it's open
                If pnlParticipantDetails.Visible Then HideShowDetailsPanel()

                'disable command menu items base on ebt readiness
                tbbCreateNewMember.Enabled = False
                ' Member creation, on-site toggling and scheduling are switched off until a
                ' participant is chosen in the new clinic's list.
                miCreateNewMember.Enabled = False

                tbbToggleParticipantOnsite.Enabled = False
                miToggleOnsite.Enabled = False

                miScheduleAppointment.Enabled = False
                ' Dropping the previous result list stops the old clinic's participants from being
                ' restored later.
                mPreviousParticipantListItems = Nothing

                'enable/disable pan option based on EBT clinic status
                LoadServiceSiteByClinciID(mCurrentClinicId)

                ' PAN search is offered only when the new clinic's service site loaded and can
                ' issue EBT; a null site is treated the same as a site that cannot.
                If Not mServiceSite Is Nothing AndAlso mServiceSite.CanIssueEbt Then
                    rbPAN.Enabled = True

                Else
                    rbPAN.Enabled = False
                    ' umePAN is changed only in this disabling branch, so when EBT is available
                    ' its enabled state is left as it was.
                    umePAN.Enabled = False
                End If

                ' Receives the old clinic id so the session settings can be moved from the
                ' previous clinic to the new one.
                UpdateSessionSettingsForMIMETO(oPrevClinicId)

            End If

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Opens the shared printer selection routine with a cleared broken-rules collection.
    ''' </summary>
    Private Sub miSetDefaultPrinters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSetDefaultPrinters.Click
        Cursor = Cursors.WaitCursor
        Try
            mBrokenRules.Clear()

            WIC.Windows.Participant.ContextMenu.SelectPrinters_Click(mBrokenRules, mResourceManager)
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the dialog that records an appointment as kept.
    ''' </summary>
    Private Sub miMarkAppointmentKept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miMarkAppointmentKept.Click
        Cursor = Cursors.WaitCursor

        Try
            ShowMarkAppointmentKeptDialog()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the create-member dialog; this menu item is disabled by miSelectClinic_Click after a
    ''' clinic change.
    ''' </summary>
    Private Sub miCreateNewMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCreateNewMember.Click
        Cursor = Cursors.WaitCursor
        Try
            ShowCreateNewMemberDialog()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the create-household dialog.
    ''' </summary>
    Private Sub miCreateNewHousehold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCreateNewHousehold.Click
        Cursor = Cursors.WaitCursor
        Try
            ShowCreateNewHouseholdDialog()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the on-site group screen for the current clinic, which needs only ReadOnly access to
    ''' support functions.
    ''' </summary>
    Private Sub miWorkwithOnsiteGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miWorkwithOnsiteGroup.Click
        Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.SupportFunctions) Then
                'Open New Generation Onsite form
                Dim dlg As New frmOnSiteGroup

                With dlg
                    ' Clinic, agency and service site come from the form fields that
                    ' miSelectClinic_Click keeps in step, so the group screen works on the clinic
                    ' shown here.
                    .ClinicId = mCurrentClinicId
                    .AgencyId = mCurrentAgencyId
                    .ServiceSite = mServiceSite
                    .ShowDialog()
                    ' ShowDialog blocks until the screen closes, so the dialog is disposed only
                    ' after the user is done with it.
                    .Dispose()

                    'Update screen with changes if any
                    If Not (mParticipantListItems Is Nothing) AndAlso mParticipantListItems.Count > 0 Then
                        ' The search is rerun only when a list is already on screen, so changes
                        ' made in the group screen show up without filling an empty grid.
                        Search()
                    End If
                End With

            Else
                MsgBox(mResourceManager.GetString(New Decimal(5001)).Replace("#MSG#", mResourceManager.GetString(New Decimal(5006))), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the appointments-by-date viewer for the current agency, with a household preselected
    ''' when the list has rows.
    ''' </summary>
    Private Sub ShowViewAppointmentsforDate()
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.Appointment) Then
            Dim dlg As New frmViewAppointments

            With dlg
                .AgencyId = mCurrentAgencyId

                'Populate HHID if this is chosen from a list handy if not the user just gets the choice made easier.
                If Not (mParticipantListItems Is Nothing) AndAlso mParticipantListItems.Count > 0 Then
                    ' Also updates the form's selected-participant field to the row at
                    ' CurrentRowIndex, a side effect the rest of the form sees after the viewer
                    ' closes.
                    mParticipantListItem = mParticipantListItems(CurrentRowIndex)
                    .HouseholdId = mParticipantListItem.HouseholdId
                End If

                'Open dialog
                .ShowDialog()
            End With
        Else
            ' Message 5001 has its #MSG# placeholder replaced with resource string 5007.
            MsgBox(mResourceManager.GetString(New Decimal(5001)).Replace("#MSG#", mResourceManager.GetString(New Decimal(5007))), MsgBoxStyle.Exclamation, InitialWindowTitle)
        End If
    End Sub

    ''' <summary>
    ''' Wraps ShowViewAppointmentsforDate with the usual wait cursor and exception handling.
    ''' </summary>
    Private Sub miViewAppointmentsforDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miViewAppointmentsforDate.Click
        Cursor = Cursors.WaitCursor
        Try
            ShowViewAppointmentsforDate()

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the block reschedule dialog, which needs Update access to appointments.
    ''' </summary>
    Private Sub miRescheduleBlockofAppointments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRescheduleBlockofAppointments.Click
        Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Appointment) Then

                'Open the Blocked Reschedule dialog
                Dim dlg As New frmRescheduleBlockOfAppointments
                With dlg
                    ' The agency is read from the staff member's location here rather than from
                    ' mCurrentAgencyId.
                    .AgencyId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
                    .ShowDialog()
                End With
            Else
                MsgBox(mResourceManager.GetString(New Decimal(5001)).Replace("#MSG#", mResourceManager.GetString(New Decimal(5009))), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the participant transfer history with ReadOnly access to transfers and disposes it
    ''' when closed.
    ''' </summary>
    Private Sub miViewParticipantTransferHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miViewParticipantTransferHistory.Click
        Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.ParticipantTransfers) Then
                Dim dlg As New frmXferHistory
                With dlg
                    .ShowDialog()
                    .Dispose()
                End With
            Else
                MsgBox(mResourceManager.GetString(New Decimal(5001)).Replace("#MSG#", mResourceManager.GetString(New Decimal(5010))), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the food instrument search for disposition; without ReadOnly access message 5093 is
    ''' shown directly, not through the 5001 template.
    ''' </summary>
    Private Sub miFoodInstrumentDisposition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFoodInstrumentDisposition.Click
        Cursor = Cursors.WaitCursor

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.FoodInstrumentDisposition) Then

                Dim frmDisposition As New WIC.Windows.FoodInstruments.frmFoodInstrumentSearch
                frmDisposition.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(New Decimal(5093)), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the breastfeeding counselor issuance history in read-only form, pointing the help
    ''' system at the right file for the current mode.
    ''' </summary>
    Private Sub miBreastfeedingCounselorBreastpumpIssuanceHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miBreastfeedingCounselorBreastpumpIssuanceHistory.Click
        Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.BreastfeedingCounselorBreastpumpHistory) Then

                'Allow read only execution in any mode of application
                SetAppModeToReadOnlyForMIMETO(Utilities.ApplicationModeType.Local)

                ' This call comes after the mode switch above, so the form is created and gets
                ' Utilities.ApplicationMode only once that switch has run.
                Dim formIssuanceHistory As New WIC.Windows.Breastfeeding.frmIssuanceHistory
                formIssuanceHistory.Mode = WIC.Inventory.IssuanceTypeEnum.None
                formIssuanceHistory.ApplicationMode = Utilities.ApplicationMode

                'Use the context mode to determine which help file to route to
                'this parent window (the menu form) doesn't know it's own context
                'so defaults to Common\Application_Launcher_SCREEN.htm
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.LocalAgency Then
                    ' The help namespace is set on this form's HelpProvider1, so the choice also
                    ' decides what miWicTopics_Click opens later; a mode outside these three
                    ' leaves the namespace unchanged.
                    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.CtADMS, HelpIntegration.MainExecutableModeEnum.LA)
                ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.StateOffice Then
                    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.CtADMS, HelpIntegration.MainExecutableModeEnum.SO)
                ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.Local Then
                    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.CtADMS, HelpIntegration.MainExecutableModeEnum.LO)
                End If

                ' The issuance history form gets its own help page, separate from the namespace
                ' chosen above.
                formIssuanceHistory.HelpProvider = "Common\Breastfeeding_Item_Issuance_History_SCREEN.htm"
                ' Show is modeless and returns at once, so the mode switch on the next line runs
                ' while the history form is still open, not after it closes.
                formIssuanceHistory.Show()

                'Restore original app mode and block if read only on change back
                SetAppModeToReadOnlyForMIMETO(Utilities.ApplicationModeType.LocalAgency)

            Else
                ' Message 5001 has its #MSG# placeholder replaced with resource string 5012.
                MsgBox(mResourceManager.GetString(New Decimal(5001)).Replace("#MSG#", mResourceManager.GetString(New Decimal(5012))), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sending F1 makes the focused control raise its help request, so the help shown is whatever
    ''' HelpProvider1 maps for that control.
    ''' </summary>
    Private Sub miScreenHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miScreenHelp.Click
        Cursor = Cursors.WaitCursor
        Try
            SendKeys.Send("{F1}")

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help file set in HelpProvider1.HelpNamespace, which the breastfeeding history
    ''' handler may have changed.
    ''' </summary>
    Private Sub miWicTopics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miWicTopics.Click
        Cursor = Cursors.WaitCursor
        Try
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace)

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the About box modally and then drops the reference.
    ''' </summary>
    Private Sub miAboutWic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAboutWic.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim dlg As New WIC.Windows.Common.frmAbout

            dlg.ShowDialog()
            dlg = Nothing

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on a grid cell opens the participant folder, but only when at least one
    ''' record is selected.
    ''' </summary>
    Private Sub dgParticipantList_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgParticipantList.CellDoubleClick
        Try
            ' Here the wait cursor is set inside Try, unlike the menu handlers, and the Finally
            ' block still restores it.
            Cursor = Cursors.WaitCursor

            'Open Participant Folder
            If HasAtleastOneRecordSelected() Then OpenParticipantFolder()

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region


End Class
