' Drives the participant folder form's menus, toolbar buttons and tabs from the loaded
' participant's certification state, the application mode (Clinic, CAS or State) and the current
' staff member's permissions. InitializeInterface is the entry point: it loads the current service
' site and sets visibility per mode through SetMenusAndToolbar. It then enables items using the
' certification checks, and it runs SetMidCertAssessmentMenuItems last so that method's settings
' stand. Every check reads the shared mParticipant field, so Participant must be set before any of
' them run. LockParticipantFolder is a separate path that disables folder features until pending
' EBT work or household changes are resolved, and mHadPreviousEBTPending carries an issuance lock
' into later calls.
#Region "Imports"

Imports WIC.Windows.Participant
Imports WIC.Windows.FoodInstruments
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Windows.Forms.ComboBox
Imports Infragistics.Win.UltraWinTree
Imports WIC.Participant.Member.ScreeningInterview
Imports WIC.Utilities.Mapping
Imports WIC.Windows.FoodInstruments.INVIPackageDisplay
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinListView
Imports WIC.Windows.Breastfeeding
Imports WIC.Common
Imports WIC.Participant.Certification
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Shared.Security
Imports WIC.Security

#End Region

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Fields"

#End Region

#Region "Member Properties"

    ''' <summary>
    ''' Backing field mParticipant is read directly by every check and menu routine below without a
    ''' null test on the participant itself, so this must be assigned before InitializeInterface or
    ''' any lock routine runs.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal value As WIC.Participant.Participant)
            mParticipant = value
        End Set
    End Property

    Public Property InvokeCGS() As Boolean
        Get
            Return mInvokeCGS
        End Get
        Set(ByVal value As Boolean)
            mInvokeCGS = value
        End Set
    End Property

    Public Property IsTransferred() As Boolean
        Get
            Return mIsTransferred
        End Get
        Set(ByVal value As Boolean)
            mIsTransferred = value
        End Set
    End Property

    ''' <summary>
    ''' Whether the incomplete cert was removed (Remove Incomplete Certification)
    ''' </summary>
    Public Property RemovedIncompleteCert() As Boolean
        Get
            Return mRemovedIncompleteCert
        End Get
        Set(ByVal value As Boolean)
            mRemovedIncompleteCert = value
        End Set
    End Property

#End Region

#Region "Private Functions"

#Region "Check Management"

    ''' <summary>
    ''' True as soon as the participant's Certifications collection holds at least one entry,
    ''' whatever state that entry is in.
    ''' </summary>
    Private Function HasPreviousCertification() As Boolean
        Dim hasCert As Boolean = False

        If mParticipant.Certifications.Count > 0 Then

            hasCert = True
        End If
        Return hasCert
    End Function

    ''' <summary>
    ''' A missing current certification gives False. A missing mid-certification assessment does not
    ''' count against the result, but one that is present must also report IsValid.
    ''' </summary>
    Private Function IsValidCertification() As Boolean
        Dim isValid As Boolean = False

        If mParticipant.Certification IsNot Nothing Then

            isValid = mParticipant.Certification.IsValid()
        End If

        ' The mid-cert test runs only when the certification already passed, so a failed
        ' certification is never turned back to True.
        If isValid Then
            If mParticipant.MidCertificationAssessment IsNot Nothing Then
                isValid = mParticipant.MidCertificationAssessment.IsValid()
            End If
        End If

        Return isValid
    End Function

    ''' <summary>
    ''' Ineligible means a non-blank reason code and an ineligible date of today or later, for
    ''' example reason "X" with an ineligible date of tomorrow gives True, while the same reason
    ''' dated yesterday gives False.
    ''' </summary>
    Private Function IsIneligibleCertification() As Boolean
        Dim isIneligible As Boolean = False

        If mParticipant.Certification IsNot Nothing Then

            ' VB's And evaluates both sides, so IneligibleReasonCode is trimmed and the date
            ' compared even when one side is already False.
            If mParticipant.Certification.IneligibleReasonCode.Trim.Length > 0 And mParticipant.Certification.IneligibleDate >= DateTime.Today Then

                isIneligible = True
            End If
        End If

        Return isIneligible
    End Function

    ''' <summary>
    ''' Eligible means a blank reason code and no ineligible date that has already arrived. A blank
    ''' code with IneligibleDate left at DateTime.MinValue counts as eligible, since MinValue is
    ''' treated as "not set".
    ''' </summary>
    Private Function IsEligibleCertification() As Boolean
        Dim isEligible As Boolean = False

        If mParticipant.Certification IsNot Nothing Then

            ' A set ineligible date still in the future does not block eligibility here, so a
            ' blank code with an ineligible date next week still gives True.
            If mParticipant.Certification.IneligibleReasonCode.Trim.Length = 0 And _
                Not (mParticipant.Certification.IneligibleDate <= DateTime.Today AndAlso mParticipant.Certification.IneligibleDate <> DateTime.MinValue) Then
                isEligible = True
            End If
        End If

        Return isEligible
    End Function

    ''' <returns>true if there are invalid checks (i.e. the date fields are too long from the screening date)</returns>
    Private Function IsInvalidIssueCheckDays() As Boolean
        ' Collects every member of mMembers whose last-use date on WIC checks lies further ahead
        ' of today than the business-rule window, builds one warning listing them, and returns
        ' True only when at least one member was listed.
        Dim result As Boolean = False
        Dim invalidWicChecks As New System.Text.StringBuilder

        For Each member As WIC.Participant.Member In mMembers

            ' Members with no last-use date (DateTime.MinValue) are skipped and never listed.
            If member.LastDateToUseOnWicChecks <> DateTime.MinValue Then

                ' DateDiff counts calendar day boundaries from today. With the window at 30 days
                ' and a last-use date 40 days out, 40 > 30 and the member is listed, while a date
                ' exactly 30 days out is not.
                If DateDiff(DateInterval.Day, DateTime.Today, member.LastDateToUseOnWicChecks) > _
                   BusinessRules.GetAllowFutureBenefitsWithinDays Then

                    With invalidWicChecks
                        .Append(member.StateWicId)
                        .Append(" ")
                        .Append(member.LastName)
                        .Append(",")
                        .Append(member.FirstName)
                        .Append(vbCrLf)
                    End With

                End If
            End If

        Next

        ' Verify that there are invalid checks
        '
        If invalidWicChecks.ToString.Trim.Length > 0 Then

            result = True

            Dim message As New System.Text.StringBuilder

            With message
                .Append(mResourceManager.GetString(10022))
                .Append(vbCrLf)
                .Append(invalidWicChecks.ToString)
                ' The resource text carries the literal "27", which is swapped for the configured
                ' window so the message shows the current day count.
                .Append(mResourceManager.GetString(10023).Replace("27", CStr(BusinessRules.GetAllowFutureBenefitsWithinDays)))
            End With
            ' The warning is shown here as a side effect, so callers only need the Boolean and
            ' must not show their own message for the same case.
            MsgBox(message.ToString, CType((MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation), MsgBoxStyle), MessageBoxCaption)
        End If

        Return result

    End Function

#End Region

    ''' <summary>
    ''' Builds one 24x24 image list and hands it to all three toolbars, then points each toolbar
    ''' button at a position in that list. The form icon is set here as well.
    ''' </summary>
    Private Sub LoadImages()
        Try
            '
            ' Create ImageList Control
            '
            Dim imlMenus As New System.Windows.Forms.ImageList
            imlMenus.ImageSize = New Drawing.Size(24, 24)
            Me.Icon = mResourceManager.GetIcon(4001)

            With imlMenus.Images
                ' The trailing numbers are list positions. The ImageIndex values below refer to
                ' them, so inserting or reordering an Add shifts every later button's picture.
                .Add(mResourceManager.GetImage(10))      ' 0
                .Add(mResourceManager.GetImage(16))      ' 1
                .Add(mResourceManager.GetImage(17))      ' 2
                .Add(mResourceManager.GetImage(18))      ' 3
                .Add(mResourceManager.GetImage(19))      ' 4
                .Add(mResourceManager.GetImage(13))      ' 5
                .Add(mResourceManager.GetImage(9))       ' 6
                .Add(mResourceManager.GetImage(11))      ' 7
                .Add(mResourceManager.GetImage(6))       ' 8
                .Add(mResourceManager.GetImage(20))      ' 9
                .Add(mResourceManager.GetIcon(4014))     ' 10
                .Add(mResourceManager.GetImage(95))      ' 11
                .Add(mResourceManager.GetImage(96))      ' 12
                .Add(mResourceManager.GetIcon(4197))     ' 13
            End With
            '
            ' Make this the active image list
            '
            Me.tbParticipantFolder.ImageList = imlMenus
            ' Indexes 0 to 4 and 13 go to the participant folder toolbar. Index 13 is the last
            ' image added, for the mid-certification button.
            Me.tbbToggleApplicantParticipantOnsite.ImageIndex = 0
            Me.tbbScheduleParticipantAppointment.ImageIndex = 2
            Me.tbbCertification.ImageIndex = 1
            Me.tbbCloseParticipantFolder.ImageIndex = 3
            Me.tbbIssueChecks.ImageIndex = 4
            Me.tbbMidCertificationAssessment.ImageIndex = 13

            ' tbCommon and tbExit share the same list, so their buttons also use indexes 5 to 12
            ' from it.
            Me.tbCommon.ImageList = imlMenus
            Me.tbExit.ImageList = imlMenus

            Me.tbbWaitingList.ImageIndex = 5
            Me.tbbSystemOutputs.ImageIndex = 6
            Me.tbbSystemTools.ImageIndex = 7
            Me.tbbExit.ImageIndex = 8
            Me.tbbParticipantSearch.ImageIndex = 9
            Me.tbbPrintSummary.ImageIndex = 10
            Me.tbbManageAlerts.ImageIndex = 11
            Me.tbbManageNotes.ImageIndex = 12
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Binds the certification history control to the current member's State WIC ID. A failure here
    ''' is only logged and never reaches the caller.
    ''' </summary>
    Private Sub PreviousLoadCertificationHistory()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Load certification history
            '
            Me.CtlCertificationHistory.StateWicID = Me.Participant.Member.StateWicId
            Me.CtlCertificationHistory.BindPreviousCertification()
        Catch exp As Exception
            ' Message and stack trace are written together. The wait cursor is reset in Finally
            ' whether binding succeeded or not.
            Logger.Write(exp.Message + exp.StackTrace)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ' Set Menu items for Check Management
    Private Sub SetCheckManagementMenuItems()
        ' Used when there is certification history but no valid certification. Only voiding and
        ' marking checks lost or stolen stay available, and all issuing, reprinting, termination
        ' and follow-up items are turned off.
        miReviewCpaDeterminedFollowupInformation.Enabled = False
        miManuallyTerminateParticipant.Enabled = False
        miIssueChecks.Enabled = False
        miVoidChecks.Enabled = True
        miMarkChecksAsLostStolen.Enabled = True
        miReprintChecksForCustodyChange.Enabled = False
        tbbIssueChecks.Enabled = False
        Return
    End Sub

    ''' <summary>
    ''' Turns the six check and participant-management menu items and the Issue Checks toolbar
    ''' button on or off together. The EBT lock in InitializeInterface passes False to shut them
    ''' all.
    ''' </summary>
    Private Sub SetMenuItems(ByVal flag As Boolean)
        miReviewCpaDeterminedFollowupInformation.Enabled = flag
        miManuallyTerminateParticipant.Enabled = flag
        miIssueChecks.Enabled = flag
        miVoidChecks.Enabled = flag
        miMarkChecksAsLostStolen.Enabled = flag
        miReprintChecksForCustodyChange.Enabled = flag

        tbbIssueChecks.Enabled = flag
    End Sub

    ''' <summary>
    ''' Starts with both mid-cert menu items and the toolbar button disabled, then enables them only
    ''' for a non-terminated participant with a saved, uncompleted mid-certification assessment.
    ''' </summary>
    Private Sub SetMidCertAssessmentMenuItems()

        Try
            miMidCertificationAssessment.Enabled = False
            miRemoveMidCert.Enabled = False
            tbbMidCertificationAssessment.Enabled = False

            If (Not IsParticipantTerminated()) Then

                If mParticipant.MidCertificationAssessment IsNot Nothing Then

                    ' An id of 0 is treated as an assessment that has no saved record, so nothing
                    ' is enabled for it.
                    If mParticipant.MidCertificationAssessment.MidCertificationId <> 0 Then

                        If mParticipant.MidCertificationAssessment.CompletedDate = DateTime.MinValue Then
                            tbbMidCertificationAssessment.Enabled = True
                            miMidCertificationAssessment.Enabled = True
                            ' Removal is offered only once the assessment has a start date. A
                            ' saved but unstarted assessment can be opened but not removed.
                            If mParticipant.MidCertificationAssessment.StartDate <> DateTime.MinValue Then
                                ' enable the menu item to remove mid cert Risk assessment
                                miRemoveMidCert.Enabled = True
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Terminated means a termination date is set, that date is on or before today, and today is
    ''' not past the certification end date. For example, termination on the 1st and end date on the
    ''' 30th gives True on the 15th and False on the 31st.
    ''' </summary>
    Private Function IsParticipantTerminated() As Boolean
        Dim isTerminated As Boolean = False

        If mParticipant.Certification IsNot Nothing Then

            ' TerminationDate is compared with MinValue first because MinValue marks "no
            ' termination" and would otherwise pass the <= today test.
            If mParticipant.Certification.TerminationDate <> DateTime.MinValue AndAlso mParticipant.Certification.TerminationDate <= DateTime.Today And DateTime.Today <= mParticipant.Certification.EndDate Then

                isTerminated = True
            End If
        End If

        Return isTerminated
    End Function

    ''' <summary>
    ''' Looks up the service site matching the staff member's current agency and clinic in the local
    ''' reference cache and stores the first match in mServiceSite, or Nothing when no row matches.
    ''' </summary>
    Private Sub LoadCurrentServiceSite()

        Dim serviceSiteReferenceData As New WIC.LocalCache.LocalReferenceData
        Dim serviceSites As New WIC.Utilities.ServiceSites
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim appManager As New WIC.Shared.Security.ApplicationManager
        Try

            Dim currentClinicId As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
            ' Both filters are joined with And, so a site must match the agency id and the clinic
            ' id to be returned.
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, ApplicationManager.CurrentStaffMember.Location.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, currentClinicId), DRALENIA.BPDS.DataAccess.ComparerType.And)

            serviceSiteReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, _
                                              WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, _
                                              serviceSites, _
                                              filters, _
                                              False)

            ' Only the first row is used if several match.
            If serviceSites.Count > 0 Then

                mServiceSite = CType(serviceSites(0), WIC.Utilities.ServiceSite)
            Else
                mServiceSite = Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            serviceSiteReferenceData = Nothing
            serviceSites = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole menu, toolbar and tab setup in a fixed order. Visibility is set by mode
    ''' first, then Enabled states are layered on from the certification checks, and later steps
    ''' overwrite earlier ones for the same item. Pass False to keep the currently selected tab.
    ''' </summary>
    Private Sub InitializeInterface(Optional ByVal setTheDefaultTab As Boolean = True)

        Try

            ' The service site is loaded first so mServiceSite is current before any later step
            ' reads it.
            LoadCurrentServiceSite()

            ' Set menus and toolbar.
            '
            SetMenusAndToolbar()

            ' show if BusinessRules.ShowCertificationHistory is true
            If upcCertificationHistory.Tab.Index <> -1 Then
                ' The tab's Enabled state follows the business rule. The index check skips the
                ' step when the tab reports -1 for its position.
                utcParticipantFolder.Tabs.Item(upcCertificationHistory.Tab.Index).Enabled = BusinessRules.ShowCertificationHistory

            End If

            If (Not BusinessRules.ShowCertificationHistory) Then
                If upcCertificationHistory.Tab.Index <> -1 Then
                    ' When the rule is off, the tab is removed from the tab control rather than
                    ' just disabled.
                    utcParticipantFolder.Tabs.RemoveAt(upcCertificationHistory.Tab.Index)
                End If
            End If

            ' Picks one of three menu states: everything on with a valid certification, void and
            ' lost or stolen only with history but no valid certification, and everything off with
            ' no certification at all.
            If IsValidCertification() Then

                SetMenuItems(True)

            ElseIf HasPreviousCertification() Then
                ' set check management menu items
                ' Only set the check management menu items if there is a cert in history and no valid cert.
                Me.SetCheckManagementMenuItems()

            Else
                SetMenuItems(False)

            End If

            ' Runs after the check-management choice so its setting for the remove-incomplete item
            ' is the one that stands.
            SetMenuItemRemoveIncompleteCert()

            ' Setting Generate Pending Terminate Notice menu enabled as true
            miGeneratePendingTerminateNotice.Enabled = True

            ' Set the default tab.
            '
            If (utcParticipantFolder.Enabled) And (setTheDefaultTab) Then
                SetDefaultTab()
            End If

            ' The immunization tab is available only for infant or child status and, even then,
            ' only when the staff member has write permission on that tab's feature.
            If (mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant) Or _
               (mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child) Then
                utcParticipantFolder.Tabs.Item(upcImmunization.Tab.Index).Enabled = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.IMZ_TAB)
            Else
                utcParticipantFolder.Tabs.Item(upcImmunization.Tab.Index).Enabled = False
            End If

            ' Loop through the various features and check the staff's
            ' permissions to access each feature.
            '
            CheckFeaturePermissions()

            ' Reinstating is offered when a termination date exists and the certification has not
            ' yet ended, e.g. terminated last week with an end date next month. With no
            ' certification at all, this item keeps its earlier state.
            If mParticipant.Certification IsNot Nothing Then
                If mParticipant.Certification.TerminationDate <> DateTime.MinValue And mParticipant.Certification.EndDate >= DateTime.Today Then

                    miReinstateTerminatedParticipant.Enabled = True
                Else
                    miReinstateTerminatedParticipant.Enabled = False
                End If
            End If

            ' Re-applies the termination item from the certification check because the permission
            ' step just before may have changed it.
            If IsValidCertification() Then
                miManuallyTerminateParticipant.Enabled = True
            Else
                miManuallyTerminateParticipant.Enabled = False
            End If

            ' putting controls in Inquiry Mode by default
            CtlDemographics.Mode = ctlParticipantControlBase.ModeEnum.Inquiry
            CtlVenaContacts.Mode = ctlParticipantControlBase.ModeEnum.Inquiry
            CtlFoodPrescription.Mode = ctlParticipantControlBase.ModeEnum.Inquiry
            CtlHealthInformation.Mode = ctlParticipantControlBase.ModeEnum.Inquiry
            CtlHtWtBlood.Mode = ctlParticipantControlBase.ModeEnum.Inquiry
            CtlImmunizations.Mode = ctlParticipantControlBase.ModeEnum.Inquiry
            ctlNutritionContact.Mode = ctlParticipantControlBase.ModeEnum.Inquiry
            ctlReferrals.Mode = ctlParticipantControlBase.ModeEnum.Inquiry
            ctlRiskFactors.Mode = ctlParticipantControlBase.ModeEnum.Inquiry

            ' Risk factor assignment needs a valid certification and either no mid-cert assessment
            ' or a valid one. A certification with a VOC document gets the VOC variant and the
            ' plain one is disabled, so at most one of the two is ever enabled.
            If mParticipant.Certification IsNot Nothing Then

                If mParticipant.Certification.IsValid Then

                    If mParticipant.MidCertificationAssessment Is Nothing OrElse mParticipant.MidCertificationAssessment.IsValid Then
                        If mParticipant.Certification.HasVocDocument Then
                            miAssignVOCRiskFactors.Enabled = True
                            miAssignRiskFactors.Enabled = False
                        Else
                            miAssignRiskFactors.Enabled = True
                            miAssignVOCRiskFactors.Enabled = False
                        End If
                    Else
                        miAssignRiskFactors.Enabled = False
                        miAssignVOCRiskFactors.Enabled = False
                    End If
                Else
                    miAssignRiskFactors.Enabled = False
                    miAssignVOCRiskFactors.Enabled = False
                End If
            Else
                miAssignRiskFactors.Enabled = False
                miAssignVOCRiskFactors.Enabled = False
            End If
            ' The shared button is usable whenever either risk factor menu item is.
            btnAssignRiskFactors.Enabled = miAssignRiskFactors.Enabled Or miAssignVOCRiskFactors.Enabled

            ' State users get a read-only style layout: clinic workflows are hidden, and printing
            ' the summary is forced on from both the menu and the toolbar.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.State Then

                ' Hiding the Check Management, Waiting List menu and Peer Counselor menu for state level users.
                '
                miCheckManagement.Visible = False
                miWaitingList.Visible = False
                miBreastfeeding.MenuItems.Item(1).Visible = False

                miPrintParticipantSummary.Enabled = True
                tbbCertification.Visible = False
                tbbIssueChecks.Visible = False
                tbbScheduleParticipantAppointment.Visible = False
                tbbToggleApplicantParticipantOnsite.Visible = False
                tbbWaitingList.Visible = False
                tbbPrintSummary.Visible = True
                tbbPrintSummary.Enabled = True

                miSelectClinic.Visible = False
                miClearOnsiteList.Visible = False
                miWaitingList.Visible = False
                miDocuments.Visible = False
                miLabels.Visible = False
                '' showing mid - cert risk assessment and Remove Mid Certification risk assessment only to clinic level users
                miMidCertificationAssessment.Visible = False
                miRemoveMidCert.Visible = False
                tbbMidCertificationAssessment.Visible = False

                ' see if the Cert Menu contains Mid-Cert or not
                If miCertifications.MenuItems.Contains(MenuItem1) Then
                    ' Both items are removed from the certification menu only when present, so
                    ' running this setup again on the same form does not try to remove them twice.
                    miCertifications.MenuItems.Remove(MenuItem1)
                End If
                If miCertifications.MenuItems.Contains(MenuItem2) Then
                    miCertifications.MenuItems.Remove(MenuItem2)
                End If

            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.CAS Then

                miDocuments.Visible = False
                miLabels.Visible = False

                miClearOnsiteList.Visible = False
                miSelectClinic.Visible = False
                miIssueBreastfeedingItems.Visible = False
                '' showing mid - cert risk assessment and Remove Mid Certification risk assessment only to clinic level users
                miMidCertificationAssessment.Visible = False
                miRemoveMidCert.Visible = False
                tbbMidCertificationAssessment.Visible = False

                ' see if the Cert Menu contains Mid-Cert or not
                If miCertifications.MenuItems.Contains(MenuItem1) Then
                    miCertifications.MenuItems.Remove(MenuItem1)
                End If
                If miCertifications.MenuItems.Contains(MenuItem2) Then
                    miCertifications.MenuItems.Remove(MenuItem2)
                End If
            End If

            ' A terminated participant can never issue checks, even if the certification checks
            ' above enabled them.
            If IsParticipantTerminated() Then

                tbbIssueChecks.Enabled = False
                miIssueChecks.Enabled = False
            End If

            ' When EBT communication has failed, the folder is locked by turning off all check
            ' management and demographics, overriding everything enabled above.
            If mEbtCommunicationFailed Then
                MsgBox("Communication with JP Morgan was unsuccessful and the Participant Folder will be locked.", MsgBoxStyle.OkOnly, Me.Text)
                SetMenuItems(False)
                DisableDemographics()
            End If

            ' Enable/Disable Generate Pending Termination Notice menu
            '
            If mParticipant.Certification IsNot Nothing AndAlso mParticipant.Certification.TerminationReasonCode.Trim.Length > 0 Then

                miGeneratePendingTerminateNotice.Enabled = True
            End If

            ' Enable/Disable menu Mid Cert and Remove Mid Cert
            SetMidCertAssessmentMenuItems()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Refreshes the appointments control with the current certification status and household
    ''' before rebinding its grid, so a reopened folder does not keep stale values. Errors go to
    ''' HandleException and the cursor is always restored.
    ''' </summary>
    Private Sub DisplayAppointment()

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Need to set the defaults again when the folder is reopened.
            '
            CtlAppointments.IsValidCertification = IsCertificationCompleted()

            ' Without a household the control keeps whatever household id it already had.
            If Participant.Household IsNot Nothing Then

                CtlAppointments.HouseholdId = Participant.Household.HouseholdId
            End If


            CtlAppointments.BindAppointmentGrid()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The active mode's options are switched on by the last call, so if the groups touch the same
    ''' controls, the active mode's settings are the ones left.
    ''' </summary>
    Private Sub SetMenusAndToolbar()

        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Clinic Then

            ShowStateOptions(False)
            ShowCasOptions(False)
            ShowClinicOptions(True)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.CAS Then

            ShowClinicOptions(False)
            ShowStateOptions(False)
            ShowCasOptions(True)

        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.State Then

            ShowClinicOptions(False)
            ShowCasOptions(False)
            ShowStateOptions(True)
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the clinic-only menu and toolbar items together. When showing, it also
    ''' decides whether a VOC document can be produced from the certification's VOC count against
    ''' the allowed count.
    ''' </summary>
    Private Sub ShowClinicOptions(ByVal showit As Boolean)
        ' show or hide the toolbar items
        Dim certification As New WIC.Participant.Certification
        tbbToggleApplicantParticipantOnsite.Visible = showit
        tbbCertification.Visible = showit
        tbbScheduleParticipantAppointment.Visible = showit
        tbbIssueChecks.Visible = showit
        tbbPrintSummary.Enabled = showit

        miWaitingList.Visible = showit
        miToggleParticipantOnsite.Visible = showit
        miScheduleAppointment.Visible = showit
        miPrintParticipantAppointmentSchedule.Visible = showit
        miCertification.Visible = showit
        miAssignRiskFactors.Visible = showit
        miAssignVOCRiskFactors.Visible = showit
        btnAssignRiskFactors.Visible = showit
        miBreastfeedingPeerCounselorContacts.Visible = showit
        miBreastfeeding.Visible = showit
        miVocCertification.Visible = showit
        miChangeHouseholdId.Visible = showit
        miReviewCpaDeterminedFollowupInformation.Visible = showit
        miGeneratePendingTerminateNotice.Visible = showit
        miManuallyTerminateParticipant.Visible = showit
        miReinstateTerminatedParticipant.Visible = showit
        miProduceVocDocument.Visible = showit
        miManageAlerts.Visible = showit
        miManageNotes.Visible = showit
        miCertificationSeparator.Visible = showit
        miVocDocumentSeparator.Visible = showit
        miCheckManagement.Visible = showit
        miParticipantSearch.Visible = showit
        miRemoveIncompleteCert.Visible = showit
        miPrintParticipantSummary.Visible = showit
        miPrintParticipantSummary.Enabled = showit
        miCloseParticipantFolder.Visible = showit
        ' The print summary toolbar button works the opposite way: it is hidden in clinic mode and
        ' shown when clinic options are turned off.
        tbbPrintSummary.Visible = Not showit
        tbbPrintSummary.Enabled = Not showit
        miWorkWithAnotherHouseholdMember.Visible = showit
        miScanDocument.Enabled = showit
        miViewScannedDocuments.Enabled = showit

        If showit Then
            If IsValidCertification() Then
                ' For a valid certification, a fresh copy is fetched by id so the VOC count
                ' reflects the latest stored value rather than the one loaded with the folder.
                certification = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(Participant.Certification.CertificationId)
                If certification.VOCCount < BusinessRules.GetVOCAllowedCount Then
                    miProduceVocDocument.Enabled = True
                Else
                    miProduceVocDocument.Enabled = False
                End If
            ElseIf Participant.Certification IsNot Nothing Then
                ' Without a valid certification, at least one VOC must already exist. With an
                ' allowed count of 2, a count of 1 enables the item while counts of 0 or 2 disable
                ' it.
                If Participant.Certification.VOCCount >= 1 And Participant.Certification.VOCCount < BusinessRules.GetVOCAllowedCount Then
                    miProduceVocDocument.Enabled = True
                Else
                    miProduceVocDocument.Enabled = False
                End If
            Else
                miProduceVocDocument.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disables every clinic action, including password change and household unlock. Items set to
    ''' Not showit (alerts, notes, printing the summary and closing the folder) end up enabled so
    ''' the folder can still be reviewed and closed.
    ''' </summary>
    Private Sub DisableClinicMenuOptions()
        Dim showit As Boolean = False
        tbbToggleApplicantParticipantOnsite.Enabled = showit
        tbbCertification.Enabled = showit
        tbbScheduleParticipantAppointment.Enabled = showit
        tbbIssueChecks.Enabled = showit
        tbbPrintSummary.Enabled = showit

        miWaitingList.Enabled = showit
        miToggleParticipantOnsite.Enabled = showit
        miScheduleAppointment.Enabled = showit
        miPrintParticipantAppointmentSchedule.Enabled = showit
        miCertification.Enabled = showit
        miAssignRiskFactors.Enabled = showit
        miAssignVOCRiskFactors.Enabled = showit
        btnAssignRiskFactors.Enabled = showit
        miBreastfeedingPeerCounselorContacts.Enabled = showit
        miBreastfeeding.Enabled = showit
        miVocCertification.Enabled = showit
        miChangeHouseholdId.Enabled = showit
        miReviewCpaDeterminedFollowupInformation.Enabled = showit
        miGeneratePendingTerminateNotice.Enabled = showit
        miManuallyTerminateParticipant.Enabled = showit
        miReinstateTerminatedParticipant.Enabled = showit
        miProduceVocDocument.Enabled = showit
        ' Not False is True, so these items stay usable while everything else is off.
        miManageAlerts.Enabled = Not showit
        miManageNotes.Enabled = Not showit
        miCertificationSeparator.Enabled = showit
        miVocDocumentSeparator.Enabled = showit
        miCheckManagement.Enabled = showit
        miParticipantSearch.Enabled = showit
        miRemoveIncompleteCert.Enabled = showit
        miPrintParticipantSummary.Enabled = Not showit
        miPrintParticipantSummary.Enabled = Not showit
        miCloseParticipantFolder.Enabled = Not showit
        tbbPrintSummary.Enabled = Not showit
        tbbPrintSummary.Enabled = Not showit
        miWorkWithAnotherHouseholdMember.Enabled = showit
        miScanDocument.Enabled = showit
        miProduceVocDocument.Enabled = showit
        miUnlockLockedHousehold.Enabled = showit
        miChangePassword.Enabled = showit

        miMidCertificationAssessment.Enabled = showit
        miRemoveMidCert.Enabled = showit
        tbbMidCertificationAssessment.Enabled = showit
    End Sub

    ''' <summary>
    ''' Chooses how to lock the folder from the EBT benefit message mode. Issuance and void modes
    ''' lock at once. With no EBT message, an in-progress household change locks the folder,
    ''' otherwise the folder is locked only if an issuance lock was applied earlier on this form.
    ''' </summary>
    Private Sub LockParticipantFolder( _
        ByVal ebtBenefitMessageMode As WIC.Common.Utilities.EBTBenefitMessageMode)

        Try
            Select Case ebtBenefitMessageMode

                Case WIC.Common.Utilities.EBTBenefitMessageMode.AddPendingIssuanceFromFolder

                    ' resolve ebt issuances workflow is initiated from this module
                    ' lock the folder until all EBT transactions have cleared
                    '
                    LockParticipant_IssueFromFolder()

                Case WIC.Common.Utilities.EBTBenefitMessageMode.Void

                    LockParticipant_Void()

                Case WIC.Common.Utilities.EBTBenefitMessageMode.None

                    ' The returned text is the failure message built from the service's household
                    ' change data, and it is blank when no change is in progress.
                    Dim activeHhChgStateWicIds As String = CheckForInProgressHouseholdChanges()

                    If activeHhChgStateWicIds.Trim.Length = 0 Then

                        ' mHadPreviousEBTPending is set by LockParticipant_IssueFromFolder, so
                        ' this branch is reached only after an issuance lock happened earlier on
                        ' this form.
                        If mHadPreviousEBTPending Then

                            LockParticipant_None()
                        End If
                    Else

                        LockParticipant_HouseholdChange(activeHhChgStateWicIds)
                    End If

            End Select

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Asks the participant service for the household's active EBT household changes. When the
    ''' reply is non-blank, it passes the reply and the message variable to the translator's fromXML
    ''' and returns whatever the message variable then holds. A blank reply returns "".
    ''' </summary>
    Public Function CheckForInProgressHouseholdChanges() As String
        Try
            Dim xlateDs As New DRALENIA.BPDS.DataAccess.Translator
            Dim activeHHChangeStateWicIds As String = ""
            Dim activeHhChgFailureMessage As String = ""

            activeHHChangeStateWicIds = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetEbtActiveHouseholdChangeStateWicIds(mParticipant.Household.HouseholdId)

            If activeHHChangeStateWicIds.Trim.Length > 0 Then

                ' The returned value is activeHhChgFailureMessage, not the raw service reply.
                xlateDs.fromXML(activeHHChangeStateWicIds, activeHhChgFailureMessage)

                Return activeHhChgFailureMessage
            Else

                Return ""
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Locks the folder for resolving pending EBT issuances: it records the lock, disables every
    ''' participant tab and the EBT, imaging, certification and appointment entry points, and then
    ''' tells the user what to do.
    ''' </summary>
    Private Sub LockParticipant_IssueFromFolder()

        ' Set first so a later LockParticipantFolder call in None mode still applies a lock after
        ' this one.
        mHadPreviousEBTPending = True

        ' disable all participant folder functionality
        '
        DisableDemographics()
        DisableFoodPrescription()
        DisableHealthInfo()
        DisableHtWt()
        DisableImmunization()
        DisableIncomeContact()
        DisableNutritionContact()
        DisableReferrals()
        DisableVenaContacts()
        DisableParticipantActivities()

        ' doc imaging for WIC 2.17
        '
        miDocumentImaging.Enabled = False

        ' The issue checks menu item is renamed rather than disabled and becomes the way to
        ' resolve the pending issuances. The ampersand marks its access key.
        miIssueChecks.Text = "Resolve EBT &Issuances..."
        ' disable all EBT menu options
        ' 
        miEBTHHDemo.Enabled = False
        miEBTCardHist.Enabled = False
        miEBTTransHist.Enabled = False
        miPrintEBTAcctBal.Enabled = False
        miFoodAdjustmentWizard.Enabled = False
        miAddEBTSet.Enabled = False


        ' also disable certification menu and toolbar with the
        ' exception of resolving pending EBT issuance/voids
        tbbCertification.Enabled = False

        ' disable toolbar item 'Issue Checks' with resolve ebt issuance or void
        tbbIssueChecks.Enabled = False

        ' disable 'Schedule Participant Appointment' toolbar item when performing 
        ' resolve ebt issuance or void
        tbbScheduleParticipantAppointment.Enabled = False

        ' display a message if the participant has been terminated
        If IsParticipantTerminated() Then
            ' The wording depends on termination, because a terminated participant has to be
            ' reinstated before the pending issuances can be resolved.
            MsgBox("Pending EBT Issuances found, but the participant has been terminated! You will need to reinstate the participant and then resolve the pending issuances before proceeding.")
        Else
            MsgBox("Pending EBT Issuances found! You will need to resolve these before proceeding.")
        End If

    End Sub
#End Region

End Class
