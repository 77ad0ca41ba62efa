' Sets up and drives the participant list form's interface: which menus, toolbar buttons and
' search options appear in clinic, CAS and state office modes, the toolbar images, the window
' title, and the details panel for the selected participant. InitializeInterface is the setup
' entry point: it loads mServiceSite first, then SetMenusAndToolbar applies the per-mode
' ShowClinicOptions, ShowCasOptions and ShowStateOptions calls, then mode-specific settings
' override some of those visibilities. GetFormTitle runs near the end because it reads which
' search radio is checked. DisplayDetails reads the shared mParticipantListItem and
' mParticipantListItems, refreshes the current row from the participant service and flags that row
' in mAppointmentDetailArray. ClearParticipantListDatagrid drops the list, so DisplayDetails does
' nothing until a list is loaded again.
Imports DRALENIA.BPDS.Windows.Forms
Imports System.ComponentModel
Imports WIC.Participant.ParticipantList
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit
Imports System.Text
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Windows.Common

Partial Public Class frmParticipantList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Methods "


    ''' <summary>
    ''' Switches the participant-level actions on or off. When menuStatus is True, folder and
    ''' issuance history items are enabled whatever the search type, and member actions are enabled
    ''' only if one of the four search flags is set. When it is False, every item listed is
    ''' disabled, but miAcquireMissingExternalIDs is left as it was.
    ''' </summary>
    Private Sub EnableDisableMenuItemsStatus(ByVal menuStatus As Boolean)
        Try
            If menuStatus = True Then
                ' With no search flag set, this branch disables the member actions. It leaves
                ' miInitialContact, tbbInitialContact and
                ' miBreastfeedingCounselorBreastpumpIssuanceHistory at whatever state they already
                ' had.
                If mLocalSearch = True Or _
                   mOnsiteSearch = True Or _
                   mAppointmentsForTodaySearch = True Or _
                   mAgencySearch = True Then

                    ' Marking an appointment kept is offered only for the appointments-for-today
                    ' search, even though the other three search types enable the remaining
                    ' actions.
                    If mAppointmentsForTodaySearch = True Then
                        miMarkAppointmentKept.Enabled = True
                    Else
                        miMarkAppointmentKept.Enabled = False
                    End If
                    miToggleOnsite.Enabled = True
                    miCreateNewMember.Enabled = True
                    miBreastfeedingCounselorBreastpumpIssuanceHistory.Enabled = True
                    tbbToggleParticipantOnsite.Enabled = True
                    tbbScheduleAppointment.Enabled = True
                    miScheduleAppointment.Enabled = True
                    miInitialContact.Enabled = True
                    tbbInitialContact.Enabled = True
                    tbbCreateNewMember.Enabled = True
                Else
                    miToggleOnsite.Enabled = False
                    miCreateNewMember.Enabled = False
                    miMarkAppointmentKept.Enabled = False
                    tbbToggleParticipantOnsite.Enabled = False
                    tbbScheduleAppointment.Enabled = False
                    miScheduleAppointment.Enabled = False
                    tbbCreateNewMember.Enabled = False
                End If
                miOpenParticipantFolder.Enabled = True
                ' Follows the business rule rather than menuStatus, so a True call can still leave
                ' this item disabled.
                miAcquireMissingExternalIDs.Enabled = WIC.LocalCache.BusinessRules.IsExternalUpdatesEnabled
                tbbOpenParticipantFolder.Enabled = True
                miBreastfeedingItemIssuanceHistory.Enabled = True

            Else
                miBreastfeedingCounselorBreastpumpIssuanceHistory.Enabled = False
                miToggleOnsite.Enabled = False
                miCreateNewMember.Enabled = False
                miMarkAppointmentKept.Enabled = False
                miOpenParticipantFolder.Enabled = False
                tbbToggleParticipantOnsite.Enabled = False
                tbbCreateNewMember.Enabled = False
                tbbOpenParticipantFolder.Enabled = False
                tbbScheduleAppointment.Enabled = False
                miScheduleAppointment.Enabled = False
                miInitialContact.Enabled = False
                tbbInitialContact.Enabled = False
                miBreastfeedingItemIssuanceHistory.Enabled = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ' PBI 404537
    Private Sub EnableDisableMenuItemsStatusForClinic88()
        ' Matches the True path of EnableDisableMenuItemsStatus when no search flag is set. Member
        ' actions are disabled while the folder, item issuance history and external ID items stay
        ' usable. Initial contact and breastpump issuance history items are not touched.
        miToggleOnsite.Enabled = False
        miCreateNewMember.Enabled = False
        miMarkAppointmentKept.Enabled = False
        tbbToggleParticipantOnsite.Enabled = False
        tbbScheduleAppointment.Enabled = False
        miScheduleAppointment.Enabled = False
        tbbCreateNewMember.Enabled = False
        miOpenParticipantFolder.Enabled = True
        miAcquireMissingExternalIDs.Enabled = WIC.LocalCache.BusinessRules.IsExternalUpdatesEnabled
        tbbOpenParticipantFolder.Enabled = True
        miBreastfeedingItemIssuanceHistory.Enabled = True
    End Sub

    ''' <summary>
    ''' Unbinds the grid and releases the list. Because DisplayDetails exits when
    ''' mParticipantListItems is Nothing, the details panel cannot be refilled until a new list is
    ''' bound. The folder, scheduling and initial contact actions are disabled so they cannot run
    ''' without a selected row.
    ''' </summary>
    Private Sub ClearParticipantListDatagrid()
        Me.mParticipantListItems = Nothing
        Me.dgParticipantList.DataSource = Nothing
        Me.dgParticipantList.DataBindings.Clear()
        miOpenParticipantFolder.Enabled = False
        tbbOpenParticipantFolder.Enabled = False
        tbbScheduleAppointment.Enabled = False
        miScheduleAppointment.Enabled = False
        miInitialContact.Enabled = False
        tbbInitialContact.Enabled = False
    End Sub

    ''' <summary>
    ''' Fills the details panel for mParticipantListItem, which must already hold the selected row's
    ''' item. It exits quietly on a missing or empty list, or when no row is current. The labels are
    ''' cleared before the row check, so an empty selection leaves a blank panel.
    ''' </summary>
    Private Sub DisplayDetails()
        If Me.mParticipantListItems Is Nothing Then
            Exit Sub
        End If
        If mParticipantListItems.Count = 0 Then
            Exit Sub
        End If

        Dim objDictionary As New WIC.LocalCache.DictionaryListItems
        Dim objDictionaryItem As WIC.LocalCache.DictionaryListItem
        ClearShowDetailsPanelControls()
        If Me.CurrentRowIndex() < 0 Then
            Exit Sub
        End If
        ' Replaces the selected item with the service's appointment-detail version and writes it
        ' back into the list at the current row. The grid data and the form field then hold the
        ' same object. mAppointmentDetailArray records that this row's detail has been fetched.
        Me.mParticipantListItem = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetAppointmentDetail(Me.mParticipantListItem)
        Me.mParticipantListItems.Item(Me.CurrentRowIndex()) = Me.mParticipantListItem
        Me.mAppointmentDetailArray(Me.CurrentRowIndex()) = True


        With Me.mParticipantListItem
            ' A network failure (WebException) propagates to the caller. Any other failure from
            ' the service falls back to Date.MinValue, so the panel still renders.
            Try
                Me.mParticipantListItem.CertEffDate = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertEffectiveDateForPsuedoCert(Me.mParticipantListItem.StateWicId, Date.MinValue)
            Catch ex As System.Net.WebException
                Throw
            Catch ex As Exception
                Me.mParticipantListItem.CertEffDate = Date.MinValue
            End Try

            ' This order moves the decision whether to show the Cert Eff Date or the Cert Start Date to the individual participant List items
            ' instead of doing this for grouped columns.  It also introduces a new control -- LblMidCertificationCompleteValue -- on 
            ' the Participant list form.  This control is set with the Mid Cert Complete Date value below.

            ' Order 18
            Me.lblWicStatusValue.Text = .WicStatus
            Me.lblGenderValue.Text = .Gender
            ' The configured cert date type picks which date fills the effective-date label. If
            ' neither enum value matches, the label keeps the empty text set by
            ' ClearShowDetailsPanelControls.
            If WIC.LocalCache.BusinessRules.CertDateType = WIC.LocalCache.BusinessRules.CertDateTypeEnum.CertEligEffDate Then
                GuiUtils.SetLabelTextAsFormattedDate(Me.lblCertificationEffectiveValue, .CertEffDate)
            ElseIf WIC.LocalCache.BusinessRules.CertDateType = WIC.LocalCache.BusinessRules.CertDateTypeEnum.CertStartDate Then
                GuiUtils.SetLabelTextAsFormattedDate(Me.lblCertificationEffectiveValue, .CertStartDate)
            End If
            GuiUtils.SetLabelTextAsFormattedDate(Me.lblCertificationEndValue, .CertEndDate)


            GuiUtils.SetLabelTextAsFormattedDate(Me.lblMidcertificationDueValue, .MidCertDueDate)
            GuiUtils.SetLabelTextAsFormattedDate(Me.LblMidCertificationCompleteValue, .MidCertCompleteDate)

            ' The termination reason below depends on this label's text: only a formatted date
            ' makes the code look up a reason.
            If .IsTerminated Then
                GuiUtils.SetLabelTextAsFormattedDate(Me.lblTerminationDateValue, .TerminationDate)
            Else
                Me.lblTerminationDateValue.Text = NotApplicable
            End If

            ' The label is compared with NotApplicable after trimming and upper-casing. It looks
            ' up the reason by matching the dictionary item's ExternalID to TermReason and stops
            ' at the first match. With no match, the reason label stays empty from the earlier
            ' clear.
            If lblTerminationDateValue.Text.Trim.ToUpper <> NotApplicable Then
                objDictionary = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.TermReason, False, True)
                For Each objDictionaryItem In objDictionary
                    If objDictionaryItem.ExternalID = .TermReason Then
                        Me.lblTerminationReasonValue.Text = objDictionaryItem.Description
                        Exit For
                    End If
                Next
            Else
                lblTerminationReasonValue.Text = NotApplicable
            End If
            lblIssuanceFrequencyValue.Text = .IssuanceFrequency
            ' END ORDER 18
            GuiUtils.SetLabelTextAsFormattedDate(Me.lblLastDateToUseValueMonthly, .LastDateToUseWicChecks)
            GuiUtils.SetLabelTextAsFormattedDate(Me.lblLastDateToUseValueBiMonthly, .LastDateToUseWicChecksBiMonthly)
            GuiUtils.SetLabelTextAsFormattedDate(Me.lblLastDateToUseValueTriMonthly, .LastDateToUseWicChecksTriMonthly)

            'order 18
            Me.lblMonthlyCheckStatus.Text = .CheckStatusMonthly
            'order 18
            Me.lblBiMonthlyCheckStatus.Text = .CheckStatusBiMonthly

            ' order 18
            Me.lblTriMonthlyCheckStatus.Text = .CheckStatusTriMonthly
            'end order 18

            GuiUtils.SetLabelTextAsFormattedDate(Me.lblPFDTUValueMonthly, .PrintedFirstDateToUseWicChecks)
            GuiUtils.SetLabelTextAsFormattedDate(Me.lblPFDTUValueBiMonthly, .PrintedFirstDateToUseWicChecksBiMonthly)
            GuiUtils.SetLabelTextAsFormattedDate(Me.lblPFDTUValueTriMonthly, .PrintedFirstDateToUseWicChecksTriMonthly)

            ' A year of 1900 or earlier, including Date.MinValue (year 1), is treated as having no
            ' next appointment.
            If .NextAppointmentDate.Year > 1900 Then
                Me.lblNextAppointment.Text = Format(.NextAppointmentDate, "M/dd/yy h:mm tt")
            Else
                lblNextAppointment.Text = NotApplicable
            End If

            ' The " *" suffix is appended after the date or NotApplicable text, so a same-day
            ' appointment is flagged either way.
            If .HasAppointmentToday Then
                Me.lblNextAppointment.Text &= " *"
            End If

            ' The telephone is expected to hold digits only. For example, "5551234567" goes
            ' through CLng and the mask to become "555-123-4567". An empty value, or Nothing (Len
            ' gives 0), is copied unchanged.
            If Len(.Telephone) > 0 Then
                Me.lblTelephone.Text = CLng(.Telephone).ToString("###-###-####")
            Else
                Me.lblTelephone.Text = .Telephone
            End If

            ' The label is only written when the state uses local MIMETO servers. An online clinic
            ' means the participant is not checked out.
            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() Then
                ' The online check asks the system service about the participant's own agency and
                ' clinic, not the current clinic.
                If WIC.ServiceAgents.Instance.SystemServicesAgent().IsClinicOnline(.AgencyId, .ClinicId) Then
                    lblCheckedOutVal.Text = "No"
                Else
                    lblCheckedOutVal.Text = "Yes"
                End If
            End If

        End With


        ' High Risk Condition Display
        If Me.ParticipantIsHighRisk() Then
            ' A participant flagged high risk gets pnlHighRisk drawn behind the details panel and
            ' 8 pixels larger on each side, forming a border. For example, details at Y=100 sized
            ' 400x200 give a high-risk panel at (0, 92) sized 416x216. SendToBack keeps it from
            ' covering the details controls.
            Me.pnlHighRisk.SendToBack()
            Me.pnlHighRisk.Location = New System.Drawing.Point(0, Me.pnlParticipantDetails.Location.Y - 8)
            Me.pnlHighRisk.Size = New System.Drawing.Size(Me.pnlParticipantDetails.Size.Width + 16, Me.pnlParticipantDetails.Size.Height + 16)
            Me.pnlHighRisk.Visible = True
        Else
            Me.pnlHighRisk.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Loads the form icon and builds a 24x24 image list for the toolbar. The ImageIndex values
    ''' below are positions in the Add sequence, so reordering or inserting an Add shifts every
    ''' button's image. For example, index 0 (tbbExit) is the image from GetImage(6), and index 13
    ''' (tbbInitialContact) is the image from GetImage(105).
    ''' </summary>
    Private Sub LoadImages()
        Dim imgList As ImageList
        imgList = New ImageList
        Try
            ' ImageSize is set before any image is added, so all added images share the 24x24
            ' size.
            imgList.ImageSize = New System.Drawing.Size(24, 24)
            Me.Icon = Me.mResourceManager.GetIcon(4001)
            With imgList
                .Images.Add(Me.mResourceManager.GetImage(6))
                .Images.Add(Me.mResourceManager.GetImage(7))
                .Images.Add(Me.mResourceManager.GetImage(8))
                .Images.Add(Me.mResourceManager.GetImage(9))
                .Images.Add(Me.mResourceManager.GetImage(10))
                .Images.Add(Me.mResourceManager.GetImage(11))
                .Images.Add(Me.mResourceManager.GetImage(12))
                .Images.Add(Me.mResourceManager.GetImage(13))
                .Images.Add(Me.mResourceManager.GetImage(3))
                .Images.Add(Me.mResourceManager.GetImage(68))
                .Images.Add(Me.mResourceManager.GetImage(69))
                .Images.Add(Me.mResourceManager.GetImage(70))
                .Images.Add(Me.mResourceManager.GetImage(17))
                .Images.Add(Me.mResourceManager.GetImage(105))
            End With

            ' Only the local reference is cleared in Finally; the toolbar keeps the list through
            ' its ImageList property.
            Me.tbParticipantList.ImageList = imgList
            Me.tbbManageWaitingList.ImageIndex = 7
            Me.tbbSystemOutputs.ImageIndex = 3
            Me.tbbSystemTools.ImageIndex = 5
            Me.tbbClinicCaseload.ImageIndex = 9
            Me.tbbAssignedCaseload.ImageIndex = 10
            Me.tbbCountyCaseload.ImageIndex = 11
            Me.tbbExit.ImageIndex = 0
            Me.tbbToggleParticipantOnsite.ImageIndex = 4
            Me.tbbCreateNewMember.ImageIndex = 6
            Me.tbbCreateNewHousehold.ImageIndex = 1
            Me.tbbOpenParticipantFolder.ImageIndex = 2
            Me.tbbBuildMasterCalendar.ImageIndex = 8
            Me.tbbScheduleAppointment.ImageIndex = 12
            Me.tbbInitialContact.ImageIndex = 13
        Catch ex As Exception
            Throw ex
        Finally
            imgList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. The service site is loaded before the mode branches test
    ''' mServiceSite.CanIssueEbt. SetMenusAndToolbar runs before the branches, so the branch
    ''' settings win where both touch the same item. For example, ShowCasOptions(False) makes
    ''' miDocuments visible, and the state branch then hides it again.
    ''' </summary>
    Private Sub InitializeInterface()
        Try
            LoadServiceSiteByClinciID(mCurrentClinicId)   ' Set global ServiceSite variable
            Me.radStateWicID.Checked = True
            ChangeStateWicIdControlsStatus(True)
            SetMenusAndToolbar()

            If ApplicationMode = ApplicationModeType.Clinic Then   ' clinic sub-system
                ' In clinic mode the where-to-search choices are all enabled, the local search is
                ' the default, and the agency box is locked.
                Me.radOnSite.Checked = False
                Me.radStatewide.Checked = False
                Me.radAppointmentsForToday.Checked = False
                Me.radLocal.Checked = True
                Me.radOnSite.Enabled = True
                Me.radStatewide.Enabled = True
                Me.radAppointmentsForToday.Enabled = True
                Me.radLocal.Enabled = True
                Me.rbPAN.Checked = False
                Me.cboAgency.Enabled = False
                ' SetMenusAndToolbar has just hidden miLabels through ShowCasOptions(False);
                ' clinic mode shows it again here.
                Me.mnuBreastFeeding.Visible = False
                Me.miLabels.Visible = True
                Me.cboAgency.Enabled = False
                WhereToSearchChanged()

                If Not WIC.LocalCache.BusinessRules.UsesBatchIssuance() Then
                    Me.miBatchIssueManagement.Visible = False
                End If

                ' PAN search and the redemptions menu depend on the loaded site's CanIssueEbt.
                ' When no site was found, both are turned off and the PAN box is disabled.
                If (Not mServiceSite Is Nothing) AndAlso mServiceSite.CanIssueEbt Then  ' Need to do this since we got to ServiceSite object not Clinic object
                    Me.rbPAN.Enabled = True
                    Me.miViewServiceSiteRedemptions.Visible = True
                Else
                    Me.rbPAN.Enabled = False
                    Me.umePAN.Enabled = False
                    Me.miViewServiceSiteRedemptions.Visible = False
                End If

                If WIC.LocalCache.BusinessRules.IsExternalSearchEnabled Then
                    radExternalData.Enabled = True
                Else
                    radExternalData.Enabled = False
                End If


            ElseIf ApplicationMode = ApplicationModeType.CAS Then ' CAS
                ' CAS mode fixes the search to local with every where-to-search option disabled.
                ' The agency combo is set to the signed-in staff member's agency while staying
                ' disabled.
                Me.radOnSite.Enabled = False
                Me.radStatewide.Enabled = False
                Me.radAppointmentsForToday.Enabled = False
                Me.radLocal.Enabled = False
                Me.radExternalData.Enabled = False
                Me.radLocal.Checked = True
                Me.cboAgency.Enabled = False
                Me.miRecordReplacementItem.Visible = False
                Me.miPartcipantInvestigationResults.Visible = False
                Me.mnuBreastFeeding.Visible = True
                Me.miLabels.Visible = False
                Me.rbPAN.Checked = False
                Me.lblProgram.Visible = True
                Me.cboProgram.Visible = True
                Me.cboProgram.SelectedIndex = 0
                Me.tbParticipantList.Buttons(0).Enabled = False
                Me.cboAgency.SelectedValue = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId

                If (Not mServiceSite Is Nothing) AndAlso mServiceSite.CanIssueEbt Then  ' Need to do this since we got to ServiceSite object not Clinic object
                    Me.rbPAN.Enabled = True
                    Me.miViewServiceSiteRedemptions.Visible = True
                Else
                    Me.rbPAN.Enabled = False
                    Me.umePAN.Enabled = False
                    Me.miViewServiceSiteRedemptions.Visible = False
                End If

                Me.miBatchIssueManagement.Visible = False

            ElseIf ApplicationMode = ApplicationModeType.State Then ' state office
                ' State office mode forces a statewide search and disables the whole
                ' where-to-search group. The Index assignments below set the menu positions 0
                ' through 9 of the caseload and inventory items in the order shown.
                Me.miPotentialDuplicateParticipants.Visible = True
                Me.miFoodInstrumentDisposition.Visible = True
                Me.grpWheretoSearch.Enabled = False
                Me.radStatewide.Checked = True
                Me.cboAgency.Enabled = False
                Me.miManageConsignedBreastpumps.Visible = True
                Me.miInventoryMgmt.Visible = True
                Me.rbPAN.Checked = False
                Me.miDocuments.Visible = False
                Me.miLabels.Visible = False
                Me.miClearOnsiteList.Visible = False
                Me.miSelectClinic.Visible = False
                Me.miUnlockLockedHousehold.Visible = False
                Me.miClinicCaseLoad.Index = 0
                Me.miCountyCaseLoad.Index = 1
                Me.miAssignedCaseload.Index = 2
                Me.miCalculateEligibleCaseLoad.Index = 3
                Me.miFoodInstrumentDisposition.Index = 4
                Me.miPartcipantInvestigationResults.Index = 5
                Me.miInventoryMgmt.Index = 6
                Me.miManageConsignedBreastpumps.Index = 7
                Me.miRecordReplacementItem.Index = 8
                Me.miDirectShipManagement.Index = 9
                Me.miRecordReplacementItem.Visible = True
                Me.miDirectShipManagement.Visible = True
                Me.tbbClinicCaseload.Visible = True
                Me.tbbCountyCaseload.Visible = True
                Me.tbbAssignedCaseload.Visible = True
                Me.tbbManageWaitingList.Visible = True
                Me.tbbManageWaitingList.Enabled = False
                Me.mnuBreastFeeding.Visible = False
                Me.lblProgram.Visible = True
                Me.cboProgram.Visible = True
                Me.cboProgram.SelectedIndex = 0
                Me.miRecordReplacementItem.Text = "&Record Replacement Item"
                radExternalData.Enabled = False


                If Not WIC.LocalCache.BusinessRules.UsesBatchIssuance() Then
                    Me.miBatchIssueManagement.Visible = False
                End If

                If (Not mServiceSite Is Nothing) AndAlso mServiceSite.CanIssueEbt Then  ' Need to do this since we got to ServiceSite object not Clinic object
                    Me.miViewServiceSiteRedemptions.Visible = True
                Else
                    Me.miViewServiceSiteRedemptions.Visible = False
                End If


            End If
            ' The title is built only after the mode branches set the search radios, because
            ' GetFormTitle appends the checked radio's text.
            Me.Text = GetFormTitle()
            ' Mode-independent closing state: the details and high-risk panels are hidden, and the
            ' household ID and demographic inputs are disabled and cleared. This leaves the State
            ' WIC ID search, checked at the start, as the active input.
            Me.radDemographics.Checked = False
            Me.radHouseholdID.Checked = False
            Me.btnShowHideDetails.Text = ShowDetails
            Me.pnlParticipantDetails.Visible = False
            Me.pnlHighRisk.Visible = False

            ChangeHouseholdIdenabled(False)
            ChangeDemographicControlsStatus(False)
            WhereToSearchChanged()
            Me.miChangePassword.Enabled = True
            Me.btnSaveKept.Visible = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the service site for the current staff member's agency and the given clinic ID in
    ''' the local reference data. The first match becomes mServiceSite, or Nothing when none
    ''' matches. Callers check for Nothing before reading CanIssueEbt.
    ''' </summary>
    Private Sub LoadServiceSiteByClinciID(ByVal clinicId As String)
        Dim objRefData As New WIC.LocalCache.LocalReferenceData
        Dim objServiceSites As New WIC.Utilities.ServiceSites
        Dim objFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim objStaffMember As New WIC.Shared.Security.ApplicationManager
        Try
            objFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            objFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, clinicId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            objRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), objServiceSites, objFilters, False)
            If objServiceSites.Count > 0 Then
                mServiceSite = objServiceSites.Item(0)
            Else
                mServiceSite = Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objRefData = Nothing
            objServiceSites = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds the window title from the online flag, the application mode and the checked search
    ''' radio. For example, state office mode online with radStatewide checked gives "State Office -
    ''' Participant List - " followed by radStatewide.Text.
    ''' </summary>
    Private Function GetFormTitle() As String

        Dim title As StringBuilder = New StringBuilder()
        ' The "[MIMETO] " prefix marks offline use. For example, an offline clinic without clinic
        ' names in the title reads "[MIMETO] Clinic - Participant List" followed by the scope text.
        If Not mSettings.IsOnLine Then
            title.Append("[MIMETO] ")
        End If
        If ApplicationMode = ApplicationModeType.State Then
            title.Append("State Office")
        ElseIf ApplicationMode = ApplicationModeType.CAS Then
            title.Append("CAS")
        ElseIf ApplicationMode = ApplicationModeType.Clinic Then
            ' The clinic name comes from a full read of the service sites, matched on agency and
            ' clinic ID. If no site matches, nothing is appended here, and the title starts with "
            ' - Participant List".
            If WIC.LocalCache.BusinessRules.GetShowClinicNameInTitle = True Then
                Dim objRefData As New WIC.LocalCache.LocalReferenceData
                Dim objServiceSites As New WIC.Utilities.ServiceSites
                objRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), objServiceSites, Nothing, False)
                For Each serviceSite As WIC.Utilities.ServiceSite In objServiceSites
                    If serviceSite.AgencyId = mCurrentAgencyId And serviceSite.ServiceSiteId = mCurrentClinicId Then
                        title.Append("Clinic: " & serviceSite.Name)
                        Exit For
                    End If
                Next
            Else
                title.Append("Clinic")
            End If
        End If
        title.Append(" - Participant List")
        ' Only the first checked radio in this order adds scope text. If none is checked, the
        ' title ends at " - Participant List".
        If radLocal.Checked Then
            title.Append(" - ")
            title.Append(radLocal.Text)
        ElseIf radOnSite.Checked Then
            title.Append(" - ")
            title.Append(radOnSite.Text)
        ElseIf radAgency.Checked Then
            title.Append(" - ")
            title.Append(radAgency.Text)
        ElseIf radStatewide.Checked Then
            title.Append(" - ")
            title.Append(radStatewide.Text)
        ElseIf radAppointmentsForToday.Checked Then
            title.Append(" - ")
            title.Append(radAppointmentsForToday.Text)
        ElseIf radExternalData.Checked Then
            title.Append(" - ")
            title.Append(radExternalData.Text)
        End If
        Return title.ToString()
    End Function

    ''' <summary>
    ''' Each mode first hides the other modes' options and then shows its own. Where two Show
    ''' methods touch the same item, the later call decides. For example, in state mode
    ''' ShowClinicOptions(False) hides miPartcipantInvestigationResults and ShowStateOptions(True)
    ''' then shows it.
    ''' </summary>
    Private Sub SetMenusAndToolbar()
        If ApplicationMode = ApplicationModeType.Clinic Then   ' clinic sub-system
            ShowStateOptions(False)
            ShowCasOptions(False)
            ShowClinicOptions(True)
            Me.tbbExit.ToolTipText = "Exit"
            Me.miAcquireMissingExternalIDs.Enabled = WIC.LocalCache.BusinessRules.IsExternalUpdatesEnabled

        ElseIf ApplicationMode = ApplicationModeType.CAS Then ' CAS
            ShowClinicOptions(False)
            ShowStateOptions(False)
            ShowCasOptions(True)
            Me.tbbExit.ToolTipText = "Exit"
            Me.miAcquireMissingExternalIDs.Enabled = False

        ElseIf ApplicationMode = ApplicationModeType.State Then ' state office
            ShowClinicOptions(False)
            ShowCasOptions(False)
            ShowStateOptions(True)
            Me.tbbExit.ToolTipText = "Exit"
            Me.miAcquireMissingExternalIDs.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the clinic-only household, appointment and onsite actions.
    ''' miPartcipantInvestigationResults is hidden whatever show is, so only a later
    ''' ShowStateOptions(True) can make it visible.
    ''' </summary>
    Private Sub ShowClinicOptions(ByVal show As Boolean)
        Me.miWaitList.Visible = show
        Me.miCreateNewHousehold.Visible = show
        Me.miWorkwithOnsiteGroup.Visible = show
        Me.miViewAppointmentsforDate.Visible = show
        Me.miRescheduleBlockofAppointments.Visible = show
        Me.miViewParticipantTransferHistory.Visible = show
        Me.miFoodInstrumentDisposition.Visible = show
        Me.miBreastfeedingCounselorBreastpumpIssuanceHistory.Visible = show
        Me.miMissedAppointmentsFollowup.Visible = show
        Me.miRecordReplacementItem.Visible = show
        Me.miToggleOnsite.Visible = show
        Me.miUnlockLockedHousehold.Visible = show
        Me.miMarkAppointmentKept.Visible = show
        Me.miCreateNewHousehold.Visible = show
        Me.miCreateNewMember.Visible = show
        Me.miParticipantListSeparator.Visible = show
        Me.miCreateMemberSeparator.Visible = show
        Me.tbbCreateNewHousehold.Visible = show
        Me.tbbCreateNewMember.Visible = show
        Me.tbbToggleParticipantOnsite.Visible = show
        Me.tbbScheduleAppointment.Visible = show
        Me.miScheduleAppointment.Visible = show
        Me.miPartcipantInvestigationResults.Visible = False

    End Sub

    ''' <summary>
    ''' The outreach menu follows show, so it is offered in CAS mode alone.
    ''' </summary>
    Private Sub ShowCasOptions(ByVal show As Boolean)
        If ApplicationMode = ApplicationModeType.CAS Then
            Me.mnuLocalAgencyOutreach.Visible = show
        Else
            Me.mnuLocalAgencyOutreach.Visible = show
        End If
        ' Several items are set to Not show, so hiding CAS options makes documents, clear onsite,
        ' select clinic and unlock household visible. In CAS mode those four are hidden.
        Me.miBuildMasterCalendar.Visible = show
        Me.miDocuments.Visible = Not show
        Me.miLabels.Visible = show
        Me.miClearOnsiteList.Visible = Not show
        Me.miSelectClinic.Visible = Not show
        Me.miUnlockLockedHousehold.Visible = Not show
        Me.tbbBuildMasterCalendar.Visible = show
        Me.mnuBreastFeeding.Visible = show
    End Sub

    ''' <summary>
    ''' Controls the state office caseload and investigation menus. Because SetMenusAndToolbar calls
    ''' it first in clinic mode and last in state mode, its setting of
    ''' miPartcipantInvestigationResults holds only in state mode.
    ''' </summary>
    Private Sub ShowStateOptions(ByVal show As Boolean)
        Me.miClinicCaseLoad.Visible = show
        Me.miCountyCaseLoad.Visible = show
        Me.miAssignedCaseload.Visible = show
        Me.miCalculateEligibleCaseLoad.Visible = show
        Me.miPartcipantInvestigationResults.Visible = show
    End Sub

    ''' <summary>
    ''' Blanks the detail value labels before a new row is shown. The next appointment, telephone,
    ''' checked-out and check status labels are not reset here and keep their previous text until
    ''' DisplayDetails writes them.
    ''' </summary>
    Private Sub ClearShowDetailsPanelControls()
        Me.lblWicStatusValue.Text = ""
        Me.lblGenderValue.Text = ""
        Me.lblCertificationEffectiveValue.Text = ""
        Me.lblTerminationDateValue.Text = ""
        Me.lblCertificationEndValue.Text = ""
        Me.lblTerminationReasonValue.Text = ""
        Me.lblLastDateToUseValueMonthly.Text = ""
        Me.lblLastDateToUseValueBiMonthly.Text = ""
        Me.lblLastDateToUseValueTriMonthly.Text = ""
        Me.lblIssuanceFrequencyValue.Text = ""
        Me.lblPFDTUValueMonthly.Text = ""
        Me.lblPFDTUValueBiMonthly.Text = ""
        Me.lblPFDTUValueTriMonthly.Text = ""
    End Sub

    ''' <summary>
    ''' Collapses the details panel and resets the toggle button text. The form's Resize handler is
    ''' then called directly, with Nothing as the event args, after the panel is hidden. The
    ''' high-risk border is hidden too, since it frames the details panel.
    ''' </summary>
    Private Sub HideShowDetailsPanel()
        Me.ClearShowDetailsPanelControls()
        Me.pnlParticipantDetails.Visible = False
        Me.btnShowHideDetails.Text = ShowDetails
        frmParticipantList_Resize(Me, Nothing)
        Me.pnlHighRisk.Visible = False
    End Sub

    ''' <summary>
    ''' Enabling the State WIC ID box focuses it and puts the caret at the start with nothing
    ''' selected. Disabling it also clears any typed ID, so a stale value cannot be searched later.
    ''' </summary>
    Private Sub ChangeStateWicIdControlsStatus(ByVal enabled As Boolean)
        Try
            Me.umeStateWicID.Enabled = enabled

            If enabled Then
                Me.umeStateWicID.Focus()
                Me.umeStateWicID.Select(0, 0)
            Else
                Me.umeStateWicID.Text = ""
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Enabling the PAN box focuses it and selects its first 16 characters, so typing replaces a
    ''' previous number. Disabling it clears the text.
    ''' </summary>
    Private Sub ChangePANStatus(ByVal enabled As Boolean)
        Try
            Me.umePAN.Enabled = enabled
            If enabled Then
                Me.umePAN.Focus()
                Me.umePAN.Select(0, 16)
            Else
                Me.umePAN.Text = ""
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Works the same way as the State WIC ID control: enabling focuses and places the caret at the
    ''' start, and disabling clears the household ID.
    ''' </summary>
    Private Sub ChangeHouseholdIdenabled(ByVal enabled As Boolean)
        Try
            Me.umeHouseholdID.Enabled = enabled
            If enabled Then
                Me.umeHouseholdID.Focus()
                Me.umeHouseholdID.Select(0, 0)
            Else
                Me.umeHouseholdID.Text = ""
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region


End Class
