' Holds the participant list form's load, clear, search, details and menu handlers, plus launchers
' for the caseload, appointment and replacement screens. On load it builds session settings and
' the resource manager and wires both toolbar drop-down menus to ContextMenuEvents. It then
' snapshots the blank search controls with PreviousSearchValues(False), applies the user's saved
' default view and, in MIMETO mode, locks the search to agency. PreviousSearchValues copies the
' search mode, criteria and result list into form fields and can write them back to the controls.
' Caseload and appointment screens open as modal dialogs only after a permission check on the
' current staff member. Handlers show a wait cursor, pass exceptions to HandleException and reset
' the cursor in Finally.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Windows.Participant
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting.Reporting

Partial Public Class frmParticipantList : Inherits DRALENIA.BPDS.Windows.Forms.Form

  ''' <summary>
  ''' With False, copies the checked search mode, every criterion text and the agency choice into
  ''' fields, and keeps the current result list as the previous one. With True, writes those fields
  ''' back to the controls and enables the input group that matches the restored radio button. A
  ''' restore shows whatever the False branch or LoadUserPreferences last put in the fields.
  ''' </summary>
  Private Sub PreviousSearchValues(ByVal setPreviousSearch As Boolean)
    Try
      '' This is a fix for defect 1022.  It hooks state wic and house hold id radio buttons.
      If Not setPreviousSearch Then
        mOnsiteSearch = radOnSite.Checked
        mLocalSearch = radLocal.Checked
        mAgencySearch = radAgency.Checked
        mStatewideSearch = radStatewide.Checked
        mAppointmentsForTodaySearch = radAppointmentsForToday.Checked
        mExternalDataSearch = radExternalData.Checked
        mStateWicIdSearch = radStateWicID.Checked
        mHouseholdIdSearch = radHouseholdID.Checked
        mDemoGraphicsSearch = radDemographics.Checked
        mPanSearch = rbPAN.Checked

        '' See Item 4420 in tfs
        mStateWicId = umeStateWicID.Text.Trim
        mHouseholdId = umeHouseholdID.Text.Trim
        mLastName = txtLastName.Text.Trim
        mPAN = umePAN.Text.Trim
        mFirstName = txtFirstName.Text.Trim
        mAuthRepLastName = txtAuthRepLastName.Text.Trim
        mAuthRepFirstName = txtAuthRepFirstName.Text.Trim
        mAuthRepMiddleInitial = txtAuthRepMiddleInitial.Text.Trim
        ' An empty date picker holds DBNull, so an empty string is stored instead, and the restore
        ' branch maps an empty string back to DBNull.
        If uccDateOfBirth.Value IsNot DBNull.Value Then
          ' The date is kept as a short date string and parsed back with CType on restore, so both
          ' directions use the current culture's short date format.
          mDateOfBirth = CType(uccDateOfBirth.Value, Date).ToShortDateString()
        Else
          mDateOfBirth = String.Empty
        End If
        mSocialSecurityNumber = umeSocialSecurityNumber.Text.Trim
        mMiddleInitial = txtMiddleInitial.Text.Trim
        ' The agency is recorded only when the combo is enabled and has a selection; the Else
        ' branch clears mAgencyId but leaves mAgencySelected as it was.
        If cboAgency.Enabled And cboAgency.SelectedItem IsNot Nothing Then
          mAgencyId = cboAgency.SelectedValue.ToString
          mAgencySelected = True
        Else
          mAgencyId = String.Empty
        End If

        ' The current results become the previous results only when a list exists, so saving with
        ' no list keeps the older saved list.
        If mParticipantListItems IsNot Nothing Then
          mPreviousParticipantListItems = Nothing
          mPreviousParticipantListItems = mParticipantListItems
        End If
      ElseIf setPreviousSearch Then
        radOnSite.Checked = mOnsiteSearch
        radLocal.Checked = mLocalSearch
        radAgency.Checked = mAgencySearch
        radStatewide.Checked = mStatewideSearch
        radAppointmentsForToday.Checked = mAppointmentsForTodaySearch
        radExternalData.Checked = mExternalDataSearch
        radStateWicID.Checked = mStateWicIdSearch
        radHouseholdID.Checked = mHouseholdIdSearch
        radDemographics.Checked = mDemoGraphicsSearch
        rbPAN.Checked = mPanSearch

        ' Each of these four modes enables its own input group and disables the other three. If
        ' none of them is checked, for example with an on-site or agency list search, the enabled
        ' states are left as they were.
        If radStateWicID.Checked Then
          ChangeStateWicIdControlsStatus(True)
          ChangeDemographicControlsStatus(False)
          ChangeHouseholdIdenabled(False)
          ChangePANStatus(False)
        ElseIf radHouseholdID.Checked Then
          ChangeHouseholdIdenabled(True)
          ChangeStateWicIdControlsStatus(False)
          ChangeDemographicControlsStatus(False)
          ChangePANStatus(False)
        ElseIf radDemographics.Checked Then
          ChangeDemographicControlsStatus(True)
          ChangeHouseholdIdenabled(False)
          ChangePANStatus(False)
          ChangeStateWicIdControlsStatus(False)
        ElseIf rbPAN.Checked Then
          ChangeDemographicControlsStatus(False)
          ChangeHouseholdIdenabled(False)
          ChangePANStatus(True)
          ChangeStateWicIdControlsStatus(False)

        End If

        umeStateWicID.Text = mStateWicId
        umeHouseholdID.Text = mHouseholdId
        txtLastName.Text = mLastName
        txtFirstName.Text = mFirstName
        txtMiddleInitial.Text = mMiddleInitial
        umePAN.Text = mPAN
        txtAuthRepLastName.Text = mAuthRepLastName
        txtAuthRepFirstName.Text = mAuthRepFirstName
        txtAuthRepMiddleInitial.Text = mAuthRepMiddleInitial

        ' The agency combo is reselected only when an agency was recorded at save time; otherwise
        ' the combo keeps its current value.
        If mAgencySelected = True Then
          cboAgency.SelectedValue = mAgencyId
        End If

        ' An empty string means no date was captured; any other value must parse as a date, or
        ' CType throws and the exception is rethrown to the caller.
        If mDateOfBirth <> String.Empty Then
          uccDateOfBirth.Value = CType(mDateOfBirth, Date)
        Else
          uccDateOfBirth.Value = DBNull.Value
        End If
        umeSocialSecurityNumber.Text = mSocialSecurityNumber

        ' When saved results exist, the grid is cleared, row 0 is selected and the menu items are
        ' enabled as if a record were chosen.
        If mPreviousParticipantListItems IsNot Nothing Then
          ClearParticipantListDatagrid()
          SelectGridRow(0)
          EnableDisableMenuItemsStatus(True)
        End If
      End If
    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  ''' <summary>
  ''' Returns True only when the grid has a selected-rows collection containing at least one row. It
  ''' gates the details panel and the clinic 88 rule in EnableDisable.
  ''' </summary>
  Private Function HasAtleastOneRecordSelected() As Boolean
    ' If no record selected, do not enable / disable menu
    If dgParticipantList.SelectedRows IsNot Nothing AndAlso dgParticipantList.SelectedRows.Count > 0 Then
      Return True
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' Shared click handler for both toolbar drop-down menus built in ParticipantList_Load. It
  ''' dispatches on the clicked item's Text, so each Case string must match the menu caption
  ''' exactly, ampersand included. Every action can add to mBrokenRules, which is cleared first. If
  ''' any rule was added, it is raised as a FormVerificationException and reported through
  ''' HandleException with the initial window title.
  ''' </summary>
  Public Sub ContextMenuEvents(ByVal sender As Object, ByVal e As System.EventArgs)
    mBrokenRules.Clear()
    Try
      ' A sender that is not a MenuItem makes this cast throw, and the exception goes to
      ' HandleException. A caption with no matching Case does nothing.
      Select Case CType(sender, MenuItem).Text

        Case "&Documents"
          '' ST-551, US3262
          WIC.Windows.Participant.ContextMenu.Documents_Click(mBrokenRules, mResourceManager)

        Case "&Labels"
          '' Add button for print labels : Starts with US3219
          WIC.Windows.Participant.ContextMenu.Lables_Click(mBrokenRules, mResourceManager)

        Case "&Reports"
          WIC.Windows.Participant.ContextMenu.Reports_Click(mBrokenRules, mResourceManager)

        Case "Clear &On-site List"
          WIC.Windows.Participant.ContextMenu.ClearOnsiteList_Click(mBrokenRules, mResourceManager)

        Case "Change &Password"
          WIC.Windows.Participant.ContextMenu.ChangePassword_Click(mBrokenRules, mResourceManager)

        Case "&Unlock Locked Household"
          WIC.Windows.Participant.ContextMenu.UnlockLockedHousehold_Click(mBrokenRules, mResourceManager)

        Case "Select &Clinic"
          '' Needed to retrieve the Staff's clinic on the ParticipantList screen, when the user
          '' logs onto the MIMETO Clinic.
          Dim currentClinicId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
          WIC.Windows.Participant.ContextMenu.SelectClinic_Click(mBrokenRules, mResourceManager, True)
          Dim changedClinicId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
          ' After a clinic change, the loaded results belong to the old clinic. The details panel
          ' is hidden, the current and previous lists and the grid are emptied, and actions that
          ' need a selected participant are disabled until a new search.
          If currentClinicId.ToString.Trim <> changedClinicId.ToString.Trim Then
            If pnlParticipantDetails.Visible = True Then
              Call HideShowDetailsPanel()
            End If

            mParticipantListItems = Nothing
            mPreviousParticipantListItems = Nothing

            dgParticipantList.DataSource = Nothing
            dgParticipantList.Refresh()

            ' mCurrentClinicId is updated before GetFormTitle builds the new title.
            mCurrentClinicId = changedClinicId

            miOpenParticipantFolder.Enabled = False
            tbbOpenParticipantFolder.Enabled = False

            tbbScheduleAppointment.Enabled = False
            miScheduleAppointment.Enabled = False
            miCreateNewMember.Enabled = False
            tbbCreateNewMember.Enabled = False
            miToggleOnsite.Enabled = False
            tbbToggleParticipantOnsite.Enabled = False
            Me.Text = GetFormTitle()
            '' Now change the MIMETO database to a) Alter the database if necessary
            '' b) Aggregate chores if necessary.
            '' Now try connecting to the selected Local Clinic
            UpdateSessionSettingsForMIMETO(currentClinicId)
          End If

        Case "Select &Default Printers"
          WIC.Windows.Participant.ContextMenu.SelectPrinters_Click(mBrokenRules, mResourceManager)

      End Select

      If mBrokenRules.Count > 0 Then
        Throw New FormVerificationException(mBrokenRules)
      End If


    Catch ex As Exception
      Call HandleException(ex, InitialWindowTitle)
    End Try

  End Sub

  ''' <summary>
  ''' The four caseload launchers share one pattern. Each checks View permission on its own feature
  ''' and, if granted, opens its caseload form modally. Otherwise it shows resource message 5109
  ''' filled with the action word and a screen label.
  ''' </summary>
  Private Sub ShowAssignedCaseload()

    If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.View, WIC.Security.FeatureTypeEnum.AssignedCaseload) Then
      'Call this screen only if the User Has permission.
      Dim frmACCL As New WIC.Windows.CaseloadMgmt.frmAssignedCaseload
      frmACCL.ShowDialog()
    Else
      MsgBox(WIC.Common.ResourceManager.GetString(5109D, "view", "Assigned Caseload"), MsgBoxStyle.Exclamation, Me.Text)
      Exit Sub
    End If
  End Sub

  Private Sub ShowClinicCaseLoad()
    If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.View, WIC.Security.FeatureTypeEnum.ClinicCaseload) Then
      'Call this screen only if the User Has permission.
      Dim frmPCCCL As New WIC.Windows.CaseloadMgmt.frmClinicCaseloads
      frmPCCCL.ShowDialog()
    Else
      MsgBox(WIC.Common.ResourceManager.GetString(5109D, "view", "Estimated Caseload"), MsgBoxStyle.Exclamation, Me.Text)
      Exit Sub
    End If
  End Sub

  Private Sub ShowCountyCaseLoad()
    If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.View, WIC.Security.FeatureTypeEnum.CountyCaseload) Then
      'Call this screen only if the User Has permission.
      Dim frmPCC As New WIC.Windows.CaseloadMgmt.frmCountyCaseloads
      frmPCC.ShowDialog()
    Else
      MsgBox(WIC.Common.ResourceManager.GetString(5109D, "view", "County Caseload"), MsgBoxStyle.Exclamation, Me.Text)
      Exit Sub
    End If
  End Sub

  Private Sub ShowEstimatedEligibleCaseload()
    If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.View, WIC.Security.FeatureTypeEnum.EstimatedEligibleCaseload) Then
      'Call this screen only if the User Has permission.
      Dim frmPECC As New WIC.Windows.CaseloadMgmt.frmEstimatedEligibleCaseload
      frmPECC.ShowDialog()
    Else
      MsgBox(WIC.Common.ResourceManager.GetString(5109D, "view", "Estimated Eligible Caseload"), MsgBoxStyle.Exclamation, Me.Text)
      Exit Sub
    End If
  End Sub

  Private Sub miRecordReplacementItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRecordReplacementItem.Click

    Me.Cursor = Cursors.WaitCursor

    Try
      ' Recording a replacement needs Add permission on Replacement. Without it, resource message
      ' 5001 is shown with its #MSG# placeholder replaced by RecordReplacementMessage.
      If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Add, WIC.Security.FeatureTypeEnum.Replacement) Then
        Dim frmRecordReplacementItem As New WIC.Windows.Inventory.frmRecordReplacementItem

        If frmRecordReplacementItem.ShowDialog = DialogResult.OK Then
        Else
        End If
      Else
        MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", RecordReplacementMessage), MsgBoxStyle.Exclamation, Me.Text)
      End If

      Exit Sub
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try

  End Sub

  ''' <summary>
  ''' Builds one False flag per list slot. The loop runs from 0 to Count inclusive, so 3 results
  ''' give 4 flags. mParticipantListItems must not be Nothing, or reading Count throws.
  ''' </summary>
  Private Sub SetAppointmentDetailArray()
    Dim blnAppointmentDetailFlag As Boolean = False

    mAppointmentDetailArray = New ArrayList
    For i As Integer = 0 To mParticipantListItems.Count

      mAppointmentDetailArray.Add(blnAppointmentDetailFlag)

    Next i

  End Sub

  ''' <summary>
  ''' Applies the signed-in user's saved default view by checking one search radio button and
  ''' setting its matching mode field. Codes 0 to 5 select on-site, local, statewide, appointments
  ''' for today, external data and agency; any other code leaves the controls unchanged.
  ''' </summary>
  Private Sub LoadUserPreferences()
    Dim aListUserPreference As New WIC.Security.UserProfile
    Try
      ' MIMETO and PartialMIMETO modes never read the saved preference. In MIMETO the form forces the
      ' agency search instead.
      If Utilities.ApplicationMode = Utilities.ApplicationModeType.MIMETO Then
        Exit Sub
      ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.PartialMIMETO Then
        Exit Sub
      End If
      ' The profile is looked up by the identity name of the current thread's principal.
      aListUserPreference = WIC.ServiceAgents.Instance.SecurityServicesAgent().GetUserProfile(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      ' Each mode field is set together with its radio button because PreviousSearchValues(True)
      ' restores the mode from these fields. On load, the snapshot was taken before this call.
      Select Case aListUserPreference.DefaultView
        Case "0"
          radOnSite.Checked = True
          mOnsiteSearch = True
          Exit Sub
        Case "1"
          radLocal.Checked = True
          mLocalSearch = True
          Exit Sub
        Case "2"
          radStatewide.Checked = True
          mStatewideSearch = True
          Exit Sub
        Case "3"
          radAppointmentsForToday.Checked = True
          mAppointmentsForTodaySearch = True
          Exit Sub
        Case "4"
          radExternalData.Checked = True
          mExternalDataSearch = True
          Exit Sub
        Case "5"
          radAgency.Checked = True
          mAgencySearch = True
      End Select

    Catch ex As Exception
      Throw ex
    Finally
      aListUserPreference = Nothing
    End Try

  End Sub

  ''' <summary>
  ''' Opens the appointments-to-schedule dialog for the household and State WIC id of the grid's
  ''' current row. It needs AlterLimited permission on Appointments and a loaded result list. The
  ''' dialog object is created before these checks and disposed in Finally on every path, including
  ''' both early exits.
  ''' </summary>
  Public Sub ScheduleAppointment()
    Dim appointmentsToScheduleForm As New WIC.Windows.Calendar.frmAppointmentsToSchedule
    Try
      If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.AlterLimited, WIC.Security.FeatureTypeEnum.Appointments) Then
        If mParticipantListItems Is Nothing Then
          MsgBox("There is no Participant selected.", MsgBoxStyle.Exclamation, Me.InitialWindowTitle)
          Exit Sub
        Else
          ' CurrentRowIndex must be a valid index into the list; an out-of-range value throws and
          ' is rethrown to the caller.
          mParticipantListItem = mParticipantListItems.Item(CurrentRowIndex())
        End If

        'Call this screen only if the User Has permission.
        appointmentsToScheduleForm.HouseHoldId = mParticipantListItem.HouseholdId
        appointmentsToScheduleForm.StateWicId = mParticipantListItem.StateWicId
        appointmentsToScheduleForm.ShowDialog()

        Me.BringToFront()
        Me.BringToFront()

        ' Resets the current row's flag after the dialog closes, so mAppointmentDetailArray must
        ' already hold a slot for that index from SetAppointmentDetailArray.
        mAppointmentDetailArray.Item(CurrentRowIndex()) = False

      Else
        MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5017D)), MsgBoxStyle.Exclamation, Me.InitialWindowTitle)
        Exit Sub
      End If
    Catch ex As Exception
      Throw ex
    Finally
      appointmentsToScheduleForm.Dispose()
    End Try
  End Sub

  ''' <summary>
  ''' Shows the local server and database dialog again while the user confirms with OK and
  ''' GetConnectionToLocalDB still returns Nothing. Returns True as soon as a connection object
  ''' comes back. Returns False once the dialog closes with any result other than OK.
  ''' </summary>
  Private Shared Function CorrectLocalMIMETOServer() As Boolean
    Dim frmAddLocalServerAndDB As New WIC.Windows.Common.frmGetLocalServerAndDB
    Dim bIsValidLocalConnection As Boolean = False
    frmAddLocalServerAndDB.ShowDialog()
    While frmAddLocalServerAndDB.DialogResult = System.Windows.Forms.DialogResult.OK And bIsValidLocalConnection = False
      If WIC.Utilities.SystemManager.GetConnectionToLocalDB Is Nothing Then
        frmAddLocalServerAndDB.ShowDialog()
      Else
        bIsValidLocalConnection = True
      End If
    End While
    Return bIsValidLocalConnection
  End Function

  ''' <summary>
  ''' Only the ENV, PartialMIMETO and MIMETO modes set a help namespace, each with its own
  ''' environment path under the application base directory; other modes leave it unchanged.
  ''' </summary>
  Private Sub ParticipantList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Utilities.ApplicationMode = Utilities.ApplicationModeType.ENV Then
      Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.MainTB, WIC.Common.HelpIntegration.MainExecutableModeEnum.OnsiteEnvironment)
    ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.PartialMIMETO Then
      Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.MainTB, WIC.Common.HelpIntegration.MainExecutableModeEnum.AppointmentEnvironment)
    ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.MIMETO Then
      Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.MainTB, WIC.Common.HelpIntegration.MainExecutableModeEnum.Caseload)
    End If
    Me.HelpProvider1.SetHelpKeyword(Me, "9800")     '' Help file Agency Participant folders

    umeStateWicID.InsertMode = False

    Me.Cursor = Cursors.WaitCursor
    Try

      ' Instance of Settings Instance
      mSettings = New WIC.Common.SessionSettings
      mSettings = WIC.Common.SessionSettings.Load()

      mResourceManager = New WIC.Common.ResourceManager

      ' All initializations Are Done here
      InitializeInterface()

      '' Load images on Mouse over of toolbar buttons.
      LoadImages()

      ' bind Shortcut Menu events
      tbbSystemOutputs.DropDownMenu = New WIC.Windows.Participant.ContextMenu(WIC.Windows.Participant.ContextMenu.WicMenuTypeEnum.SystemOutputs, AddressOf Me.ContextMenuEvents)
      ' Both drop-downs share ContextMenuEvents, which tells the items apart only by caption.
      tbbSystemTools.DropDownMenu = New WIC.Windows.Participant.ContextMenu(WIC.Windows.Participant.ContextMenu.WicMenuTypeEnum.SystemTools, AddressOf Me.ContextMenuEvents)

      ' The two offline background-colour items from mMIMETOPreferences are added as clones to
      ' both the main System Tools menu and the toolbar drop-down. The originals are hidden first
      ' when the state uses no local MIMETO servers.
      With mMIMETOPreferences
        'Dont want these features in MIMETO when its not a State which uses local servers
        If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() = False Then
          .miSelectBackgroundColorforOfflineClinic.Visible = False
          .miResetBackgroundColorforOfflineClinic.Visible = False
        End If

        miSystemTools.MenuItems.Add(.miSelectBackgroundColorforOfflineClinic.CloneMenu())
        miSystemTools.MenuItems.Add(.miResetBackgroundColorforOfflineClinic.CloneMenu())

        tbbSystemTools.DropDownMenu.MenuItems.Add(.miSelectBackgroundColorforOfflineClinic.CloneMenu())
        tbbSystemTools.DropDownMenu.MenuItems.Add(.miResetBackgroundColorforOfflineClinic.CloneMenu())
      End With

      ' The snapshot is taken after InitializeInterface and before the user preference is applied,
      ' so the saved state is the freshly initialised form.
      PreviousSearchValues(False)

      'Member Termination Start

      If WIC.LocalCache.BusinessRules.ShowTerminationInfo() = True Then
        lblTerminationDateText.Visible = True
        lblTerminationDateValue.Visible = True
        lblTerminationReasonText.Visible = True
        lblTerminationReasonValue.Visible = True
      Else
        lblTerminationDateText.Visible = False
        lblTerminationDateValue.Visible = False
        lblTerminationReasonText.Visible = False
        lblTerminationReasonValue.Visible = False
      End If

      HideSSN(Not WIC.LocalCache.BusinessRules.HideSSN)

      'Member Termination End

      ' CurrentDateTime
      sbpCurrentDateTime.Text = Format(Date.Now, "MM/dd/yyyy hh:mm tt")

      ' User cann't view item issuance as material nomenclture for the package is not filled for demo data.
      miBreastfeedingCounselorBreastpumpIssuanceHistory.Enabled = True
      miBreastfeedingItemIssuanceHistory.Enabled = False
      mListener = New WIC.Messages.AppStateListener.ApplicationStateListener
      LoadUserPreferences()

      ' For states with local MIMETO servers, the settings are loaded again with True. An offline
      ' session then gives the form the configured offline background colour.
      If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() = True Then
        mSettings = WIC.Common.SessionSettings.Load(True)
        If mSettings.IsOnline = False Then
          Me.BackColor = mMIMETOPreferences.GetBackColorForOfflineMIMETOClinic
        End If
      End If
      ' Resize is called directly so the layout reflects the visibility changes made above.
      Call frmParticipantList_Resize(Nothing, Nothing)

      ' MIMETO mode always searches by agency and the user cannot change it. This runs after
      ' LoadUserPreferences, which returns early in MIMETO.
      If Utilities.ApplicationMode = Utilities.ApplicationModeType.MIMETO Then
        ' Only need At appointment settings, do not provide search Link
        radAgency.Checked = True
        radAgency.Enabled = False
      End If
      ' Products have been hardcoded to True inside the method below.
      DisableMenuOptionsForMIMETOIfNeeded()

      ' Every grid column starts hidden when the form loads.
      For Each column As DataGridViewColumn In dgParticipantList.Columns
        column.Visible = False
      Next
    Catch ex As Exception
      HandleException(ex, Me.InitialWindowTitle)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Dispatches on the clicked button's position in the Buttons collection, so inserting or
  ''' reordering toolbar buttons changes which action runs. Indexes with no Case, such as 1, 2 and
  ''' 4, do nothing here.
  ''' </summary>
  Private Sub tbParticipantList_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbParticipantList.ButtonClick
    Me.Cursor = Cursors.WaitCursor
    Try
      Select Case tbParticipantList.Buttons.IndexOf(e.Button)
        Case 0
          ShowWaitingListDialog()
        Case 3
          CloseClinicApplication()
        Case 14
          OpenParticipantFolder()
        Case 5
          ShowToggleParticipantOnsiteDialog()
        Case 6
          ShowInitialContactDialog()
        Case 7
          ScheduleAppointment()
        Case 8
          ShowCreateNewMemberDialog()
        Case 9
          ShowCreateNewHouseholdDialog()
        Case 10
          OpenBuildMasterCalendar()
        Case 11
          ShowAssignedCaseload()
        Case 12
          ShowClinicCaseLoad()
        Case 13
          ShowCountyCaseLoad()
      End Select
    Catch ex As Exception
      HandleException(ex, Me.InitialWindowTitle)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  Private Sub miOpenParticipantFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miOpenParticipantFolder.Click
    Me.Cursor = Cursors.WaitCursor

    Try
      OpenParticipantFolder()
    Catch ex As Exception
      HandleException(ex, Me.InitialWindowTitle)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Order matters: the controls are reset, then the saved preference is reapplied, then the MIMETO
  ''' override. The saved results are dropped last so a restore cannot bring back the cleared
  ''' search.
  ''' </summary>
  Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
    Me.Cursor = Cursors.WaitCursor

    Try
      ClearHalo()
      ClearParticipantListDatagrid()
      Me.InitializeInterface()
      LoadUserPreferences()
      EnableDisableMenuItemsStatus(False)

      ' The masked inputs are emptied explicitly after InitializeInterface, and PAN entry is
      ' disabled.
      umeStateWicID.Text = String.Empty
      umeSocialSecurityNumber.Text = String.Empty
      umePAN.Text = String.Empty
      umePAN.Enabled = False
      ' -1 marks that no row was previously selected, since 0 is a valid row index.
      mPreviousRowIndex = -1
      ' This repeats the MIMETO agency lock from load, because InitializeInterface and
      ' LoadUserPreferences have just run again.
      If Utilities.ApplicationMode = Utilities.ApplicationModeType.MIMETO Then
        ' Only need At appointment settings, do not provide search Link
        radAgency.Checked = True
        radAgency.Enabled = False
      End If
      ' Products have been hardcoded to True inside the method below.
      DisableMenuOptionsForMIMETOIfNeeded()
      ' Setting Previous Records as null in case of Clear operation
      mPreviousParticipantListItems = Nothing
    Catch ex As Exception
      HandleException(ex, Me.InitialWindowTitle)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
    Me.Cursor = Cursors.WaitCursor

    Try
      Search()
      ' Products have been hardcoded to True inside the method below.
      DisableMenuOptionsForMIMETOIfNeeded()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Toggles the details panel. With no data source bound, nothing changes except the resize.
  ''' Hiding clears the panel controls and also hides the high-risk panel. Showing needs a selected
  ''' row: it refreshes that participant and displays the details, and otherwise leaves the panel
  ''' hidden.
  ''' </summary>
  Private Sub btnShowHideDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowHideDetails.Click

    Me.Cursor = Cursors.WaitCursor
    Try
      If dgParticipantList.DataSource Is Nothing Then
      Else
        If pnlParticipantDetails.Visible = True Then

          ' Restore button will show if pnlParticipantDetails is Visible
          ClearShowDetailsPanelControls()
          pnlParticipantDetails.Visible = False
          pnlHighRisk.Visible = False ' Hidden when Participant details panel is invisible

          Me.btnShowHideDetails.Text = ShowDetails
        Else
          If HasAtleastOneRecordSelected() Then
            RefreshParticipantItem()
            DisplayDetails()

            ' Make this pnlParticipantDetails visible
            pnlParticipantDetails.Visible = True
            Me.btnShowHideDetails.Text = HideDetails

            ' If no record selected, do not enable / disable menu
            EnableDisableMenuItemsStatus(True)
          End If
        End If
      End If

      Call frmParticipantList_Resize(Nothing, Nothing)

    Catch ex As Exception
      HandleException(ex, Me.InitialWindowTitle)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Marks any key that IsAlphaCharacter rejects as handled, so that character never reaches the
  ''' box.
  ''' </summary>
  Private Sub txtMiddleInitial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMiddleInitial.KeyPress
    e.Handled = Not Utilities.IsAlphaCharacter(AscW(e.KeyChar))
  End Sub

  Private Sub EnableDisable()
    'If no record on FindClinic Staff default to 88.
    'if one record is selected we are making sure that is is not A-88-88.
    'If it is, we would be disabling the menu
    'Which is appropriate only fro Clinic-88.
    If HasAtleastOneRecordSelected() AndAlso mParticipantListItem IsNot Nothing AndAlso mParticipantListItem.AgencyId = "88" AndAlso mParticipantListItem.ClinicId = "88" Then
      EnableDisableMenuItemsStatusForClinic88()
    Else
      EnableDisableMenuItemsStatus(True)
    End If

    ' Products have been hardcoded to True inside the method below.
    DisableMenuOptionsForMIMETOIfNeeded()
  End Sub

  Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
    ' A key is accepted when Utilities reports it as either a special character or a letter; Or
    ' evaluates both checks before the result is negated.
    e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
  End Sub

End Class
