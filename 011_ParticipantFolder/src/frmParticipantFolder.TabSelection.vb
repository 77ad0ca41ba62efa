' Handles tab switching in the participant folder form and the data loads that switching triggers.
' On each tab change the handler detaches itself and runs TabChange. For the chosen tab it then
' sets the help topic, records an application area code in mCurrentApplicationAreaCode, and
' applies the staff member's permissions by putting the tab's control into a view-only or disabled
' state. Some tabs load data on demand through the helpers below: income history, food instrument
' history and read-only health information. LoadFIHistory also recomputes the member's last date
' to use on checks and the certification's add-set id from the fetched food instrument sets, and
' saves the participant only when either value changes. A separate menu handler gates the
' breastfeeding issuance items on a valid certification and Change permission.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports System.Data.SqlClient
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.Shared.Security.Controls
Imports WIC.Windows.Participant
Imports WIC.ServiceAgents
Imports WIC.Batches
Imports WIC.Inventory
Imports WIC.Windows.Inventory
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Reporting
Imports Infragistics.Win.UltraWinTabControl


Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Utcparticipantfolder control"
    ''' <summary>
    ''' Dispatches on the newly selected tab through a nested If/Else chain. Each branch sets a help
    ''' topic, then an area code, then checks ViewOnly permission and locks the tab's control when
    ''' the staff member lacks it. Exit Sub and Exit Try inside the Try still run the Finally, so
    ''' the handler is reattached and the cursor restored on every path past the loading check.
    ''' </summary>
    Private Sub utcParticipantFolder_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcParticipantFolder.SelectedTabChanged

        Me.Cursor = Cursors.WaitCursor

        ' While the form is loading, tab changes raised by setup are ignored. The cursor is reset
        ' here because this exit is outside the Try and its Finally.
        If mIsFormLoading Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            ' Detaching the handler stops any SelectedTabChanged raised by TabChange, or by the
            ' control updates below, from re-entering this method. The Finally reattaches it.
            RemoveHandler utcParticipantFolder.SelectedTabChanged, AddressOf utcParticipantFolder_SelectedTabChanged
            TabChange()
            If utcParticipantFolder.SelectedTab Is upcDemographics.Tab Then
                mCurrentApplicationAreaCode = "1"
                ' Demographics is the one tab that sets no help keyword. With ViewOnly permission
                ' nothing changes. Without it the control is marked view-only and its controls are
                ' disabled; the IsEnabled check means they are disabled only once.
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.ParticipantDemographic) Then
                Else
                    CtlDemographics.IsViewOnly = True
                    If CtlDemographics.IsEnabled Then
                        CtlDemographics.EnableControls(False)
                        CtlDemographics.IsEnabled = False
                    End If
                    Exit Sub
                End If
            Else
                If utcParticipantFolder.SelectedTab Is upcHeightWeightBlood.Tab Then
                    ' The TopicId navigator makes each keyword set below act as a help topic id.
                    HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)

                    ' The area code follows the inner tab of the height/weight/blood control,
                    ' matched by its visible text. If the text is neither value, the area code and
                    ' help keyword keep whatever the previous tab set.
                    If CtlHtWtBlood.SelectedTabText = "Blood" Then
                        HelpProvider1.SetHelpKeyword(Me, "6203")
                        mCurrentApplicationAreaCode = "3"

                    ElseIf CtlHtWtBlood.SelectedTabText = "Height/Weight" Then
                        HelpProvider1.SetHelpKeyword(Me, "6201")
                        mCurrentApplicationAreaCode = "2"

                    End If

                    ' Same lock pattern as the other tabs: disable the controls once if they are
                    ' enabled, then mark the control view-only.
                    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.HeightWeightBloodWorks) Then
                        If CtlHtWtBlood.IsEnabled Then
                            CtlHtWtBlood.EnableControls(False)
                            CtlHtWtBlood.IsEnabled = False
                        End If
                        CtlHtWtBlood.IsViewOnly = True
                        Exit Try
                    End If
                Else
                    If utcParticipantFolder.SelectedTab Is upcVena.Tab Then
                        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                        HelpProvider1.SetHelpKeyword(Me, "130")
                        ' Infants get area code 4 and every other status gets 5.
                        If mParticipant.Member.WicStatusCode = WicStatusCode.Infant Then
                            mCurrentApplicationAreaCode = "4"
                        Else
                            mCurrentApplicationAreaCode = "5"
                        End If

                        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.VenaInformation) Then
                            If CtlVenaContacts.IsEnabled Then
                                CtlVenaContacts.EnableControls(False)
                                CtlVenaContacts.IsEnabled = False
                            End If
                            CtlVenaContacts.IsViewOnly = True
                        End If

                        ' The participant is assigned whether or not the view-only lock above was
                        ' applied, so the contacts are still handed to the control for a view-only
                        ' user.
                        CtlVenaContacts.Participant = mParticipant

                        Exit Try
                    Else
                        If utcParticipantFolder.SelectedTab Is upcRiskFactors.Tab Then
                            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                            HelpProvider1.SetHelpKeyword(Me, "7850")
                            mCurrentApplicationAreaCode = "6"

                            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.RiskFactors) Then
                                ' Without permission only the view-only flag is set; this branch
                                ' makes no EnableControls call.
                                ctlRiskFactors.IsViewOnly = True
                                Exit Sub
                            End If
                        Else
                            If utcParticipantFolder.SelectedTab Is upcFoodPrescription.Tab Then
                                HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                                HelpProvider1.SetHelpKeyword(Me, "6700")
                                ' The participant is handed to the control before the permission
                                ' check, so the prescription is supplied even when the control is
                                ' then locked.
                                CtlFoodPrescription.Participant = mParticipant
                                mCurrentApplicationAreaCode = "7"

                                If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.FoodPrescription) Then
                                    If CtlFoodPrescription.IsEnabled Then
                                        CtlFoodPrescription.EnableControls(False)
                                        CtlFoodPrescription.IsEnabled = False
                                    End If
                                    CtlFoodPrescription.IsViewOnly = True
                                    Exit Sub
                                End If
                            Else
                                If utcParticipantFolder.SelectedTab Is upcNutritionEducation.Tab Then
                                    HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                                    HelpProvider1.SetHelpKeyword(Me, "7500")
                                    mCurrentApplicationAreaCode = "8"

                                    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.NutritionEducation) Then
                                        ' Both permission branches leave the nutrition contact
                                        ' control view-only. Only the branch without permission
                                        ' also disables its controls.
                                        ctlNutritionContact.IsViewOnly = True
                                        If ctlNutritionContact.IsEnabled Then
                                            ctlNutritionContact.EnableControls(False)
                                            ctlNutritionContact.IsEnabled = False
                                        End If
                                    Else
                                        ctlNutritionContact.IsViewOnly = True
                                    End If
                                    ' In online mode, a staff member with Change permission gets
                                    ' the controls re-enabled, while IsViewOnly stays True and
                                    ' IsEnabled is recorded as False.
                                    If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.OnLineMode Then
                                        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Change, FeatureTypeEnum.NutritionEducation) Then
                                            ctlNutritionContact.IsViewOnly = True
                                            ctlNutritionContact.EnableControls(True)
                                            ctlNutritionContact.IsEnabled = False
                                        End If
                                    End If

                                    ' Whatever state was applied above, the first child of the
                                    ' grpNutritionContacts group is cast to TreeView and enabled,
                                    ' so the contact tree stays usable. A first child of another
                                    ' type raises an exception, which the Catch below reports.
                                    Dim ctl As Control
                                    For Each ctl In Me.ctlNutritionContact.Controls
                                        If ctl.Name = "grpNutritionContacts" Then
                                            CType(ctl.Controls(0), TreeView).Enabled = True
                                            Exit For
                                        End If
                                    Next
                                Else
                                    If utcParticipantFolder.SelectedTab Is upcChecksHistory.Tab Then
                                        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                                        HelpProvider1.SetHelpKeyword(Me, "6000")
                                        mCurrentApplicationAreaCode = "9"

                                        ' History is loaded before the permission check, so it is
                                        ' fetched for every user who reaches this tab.
                                        LoadFIHistory()

                                        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.FoodInstruments) Then
                                            Exit Try
                                        End If
                                    Else
                                        If utcParticipantFolder.SelectedTab Is upcImmunization.Tab Then
                                            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                                            HelpProvider1.SetHelpKeyword(Me, "6209")
                                            mCurrentApplicationAreaCode = "10"
                                            ' Without permission the control is marked view-only
                                            ' first, then its controls are disabled once.
                                            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.Immunization) Then
                                                CtlImmunizations.IsViewOnly = True
                                                If CtlImmunizations.IsEnabled Then
                                                    CtlImmunizations.EnableControls(False)
                                                    CtlImmunizations.IsEnabled = False
                                                End If
                                                Exit Sub
                                            End If
                                        Else
                                            If utcParticipantFolder.SelectedTab Is upcReferrals.Tab Then
                                                HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                                                HelpProvider1.SetHelpKeyword(Me, "12900")
                                                mCurrentApplicationAreaCode = "11"
                                                ' Same lock pattern: disable the controls once, mark
                                                ' the control view-only, and leave through the
                                                ' Finally.
                                                If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.Referrals) Then
                                                    If ctlReferrals.IsEnabled Then
                                                        ctlReferrals.EnableControls(False)
                                                        ctlReferrals.IsEnabled = False
                                                    End If
                                                    ctlReferrals.IsViewOnly = True
                                                    Exit Sub
                                                End If
                                            Else
                                                If utcParticipantFolder.SelectedTab Is upcHealthInformation.Tab Then
                                                    HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                                                    '' add help id for health inforamtion
                                                    Select Case mParticipant.Member.WicStatusCode
                                                        Case WicStatusCode.Child, WicStatusCode.Infant
                                                            HelpProvider1.SetHelpKeyword(Me, "7004")
                                                        Case WicStatusCode.Pregnant
                                                            HelpProvider1.SetHelpKeyword(Me, "7000")
                                                        Case WicStatusCode.BreastFeeding, WicStatusCode.NonBreastFeeding
                                                            HelpProvider1.SetHelpKeyword(Me, "7001")
                                                        Case Else

                                                    End Select
                                                    ' Infants and children share area code 12. Every
                                                    ' other status gets 13, including statuses not
                                                    ' listed in the Select above.
                                                    If mParticipant.Member.WicStatusCode = WicStatusCode.Infant Or mParticipant.Member.WicStatusCode = WicStatusCode.Child Then
                                                        mCurrentApplicationAreaCode = "12"
                                                    Else
                                                        mCurrentApplicationAreaCode = "13"
                                                    End If

                                                    ' Without permission the information is loaded
                                                    ' read-only through
                                                    ' LoadParticipantHealthInformation, and the controls
                                                    ' are disabled before leaving.
                                                    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.HealthInformation) Then
                                                        LoadParticipantHealthInformation()
                                                        If CtlHealthInformation.IsEnabled Then
                                                            CtlHealthInformation.EnableControls(False)
                                                            CtlHealthInformation.IsEnabled = False
                                                        End If
                                                        Exit Sub
                                                    End If
                                                    ' With permission, editing is allowed only once
                                                    ' IsCertificationCompleted returns True. The
                                                    ' view-only flag is decided before Participant is
                                                    ' assigned, the same order
                                                    ' LoadParticipantHealthInformation uses.
                                                    If Not IsCertificationCompleted() Then
                                                        CtlHealthInformation.IsViewOnly = True
                                                    Else
                                                        CtlHealthInformation.IsViewOnly = False
                                                    End If
                                                    CtlHealthInformation.Participant = mParticipant

                                                Else
                                                    If utcParticipantFolder.SelectedTab Is upcIncomeHistory.Tab Then
                                                        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                                                        HelpProvider1.SetHelpKeyword(Me, "7400")
                                                        mCurrentApplicationAreaCode = "14"

                                                        umeIncomeCalculator.Appearance.Image = mResourceManager.GetImage(24)
                                                        ' Income contacts are loaded in both branches.
                                                        ' Without permission the income calculator button is
                                                        ' always disabled. With permission it is disabled
                                                        ' only while the certification is not completed.
                                                        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.IncomeContact) Then

                                                            LoadPreviousIncomeContact()
                                                            umeIncomeCalculator.Enabled = False
                                                            Exit Sub
                                                        Else
                                                            LoadPreviousIncomeContact()
                                                            If Not IsCertificationCompleted() Then
                                                                Dim currIncomeCalculator = New WIC.Windows.Participant.frmIncomeCalculator
                                                                umeIncomeCalculator.Enabled = False
                                                            End If
                                                        End If
                                                    Else
                                                        If utcParticipantFolder.SelectedTab Is upcAppointments.Tab Then
                                                            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                                                            HelpProvider1.SetHelpKeyword(Me, "5420")
                                                            mCurrentApplicationAreaCode = "15"
                                                            ' Appointments are displayed only for staff with
                                                            ' ViewOnly permission; otherwise this branch loads
                                                            ' nothing for the tab.
                                                            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ViewOnly, FeatureTypeEnum.Appointment) Then
                                                                DisplayAppointment()
                                                            End If
                                                        Else
                                                            If utcParticipantFolder.SelectedTab Is upcCertificationHistory.Tab Then
                                                                HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                                                                HelpProvider1.SetHelpKeyword(Me, "598600")
                                                                mCurrentApplicationAreaCode = "16"
                                                                ' The certification history controls are enabled or
                                                                ' disabled by the value from
                                                                ' BusinessRules.GetClnCaptureStaffSignature, and
                                                                ' only then is the history loaded.
                                                                CtlCertificationHistory.EnableControls(WIC.LocalCache.BusinessRules.GetClnCaptureStaffSignature())
                                                                PreviousLoadCertificationHistory()
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As System.Exception
            ' Any failure in TabChange, the permission checks or the loaders is reported with the
            ' form's title as caption rather than passed back to the tab control.
            HandleException(ex, Me.Text)
        Finally
            AddHandler utcParticipantFolder.SelectedTabChanged, AddressOf utcParticipantFolder_SelectedTabChanged
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The menu items are enabled only when IsValidCertification passes and the staff member has
    ''' Change permission on breastfeeding item issuance. Without that permission, the resource 5001
    ''' message is shown with its #MSG# placeholder filled from resource 5021. An invalid
    ''' certification shows no message from here.
    ''' </summary>
    Private Sub miBreastfeeding_Select(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miBreastfeeding.Select
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsValidCertification() Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Change, FeatureTypeEnum.IssueBreastfeedingItems) Then
                    Me.miItemIssuanceHistory.Enabled = True
                    miIssueBreastfeedingItems.Enabled = True
                Else
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5021)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            ' This runs on every path, so the item issuance history entry ends up enabled even
            ' when a check failed or an exception was reported. Only the issue item depends on
            ' both checks passing.
            miItemIssuanceHistory.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Read-only load, used when the staff member lacks health information permission. The
    ''' view-only flag is set before the participant is assigned, matching the order in the tab
    ''' handler.
    ''' </summary>
    Private Sub LoadParticipantHealthInformation()
        CtlHealthInformation.IsViewOnly = True
        CtlHealthInformation.Participant = mParticipant

    End Sub

    ''' <summary>
    ''' Builds one income contact list for the whole household. Members are fetched by household id
    ''' and sorted by first name, and each member's contacts are appended newest screen date first.
    ''' The list is therefore grouped by member in name order: with members Ann and Bob, Ann's
    ''' contacts come first, newest to oldest, followed by Bob's. A participant with no household
    ''' leaves the income history control unchanged.
    ''' </summary>
    Private Sub LoadPreviousIncomeContact()
        Me.Cursor = Cursors.WaitCursor
        Dim allIncomeContacts As New WIC.Participant.IncomeContacts
        Dim householdMembers As WIC.Participant.Members
        Dim currentContacts As WIC.Participant.IncomeContacts

        Try
            If Not mParticipant.Household Is Nothing Then
                householdMembers = Instance.ParticipantServicesAgent.GetHouseholdMembers(mParticipant.Household.HouseholdId)

                householdMembers.Sort("FirstName")
                For Each hhMember As WIC.Participant.Member In CType(householdMembers, ArrayList)
                    currentContacts = Instance.ParticipantServicesAgent.GetMemberIncomeContacts(hhMember.StateWicId)

                    ' A member with no contacts returns Nothing and is skipped rather than added
                    ' as an empty group.
                    If Not currentContacts Is Nothing Then    'Member has at least one income contact
                        currentContacts.Sort("ScreenDate", SortDirection.Descending)
                        CType(allIncomeContacts, ArrayList).AddRange(currentContacts)   'sort contacts by screen date before adding it in income contacts
                    End If
                Next

                ' Both the sorted members and the combined contacts are set on the control before
                ' BindPreviousIncomeContacts is called.
                ctlIncomeHistory.HouseholdMembers = householdMembers
                ctlIncomeHistory.IncomeContacts = allIncomeContacts

                ctlIncomeHistory.BindPreviousIncomeContacts()
                ctlIncomeHistory.Refresh()
            End If
        Catch ex As Exception
            ' Errors are passed to the caller. Because the cursor reset below sits after the Try,
            ' it is skipped on failure, and the tab handler's Finally restores the cursor instead.
            Throw ex
        Finally
            householdMembers = Nothing
            currentContacts = Nothing
            allIncomeContacts = Nothing
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the food instrument history control for the participant, then reconciles two stored
    ''' values against the fetched sets. These are the member's last date to use on WIC checks and
    ''' the current certification's add-set id. The participant is saved only when one of them
    ''' actually changes.
    ''' </summary>
    Private Sub LoadFIHistory()
        Me.Cursor = Cursors.WaitCursor
        Dim setHistoryItems As New WIC.FoodInstruments.FISetHistoryItems
        Dim historyItems As New WIC.FoodInstruments.FIHistoryItems
        Try
            With CtlFIHistory
                .ParticipantWicId = Me.StateWICId
                .IsEbt = mIsEBT
                ' The name and household id are copied when present. Each is set to Nothing when
                ' the member or household is missing.
                If Not mParticipant Is Nothing Then
                    If Not mParticipant.Member Is Nothing Then
                        .ParticipantName = WIC.Common.Utilities.FormatPersonName(mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, mParticipant.Member.LastName)
                    Else
                        .ParticipantName = Nothing
                    End If
                    If Not mParticipant.Household Is Nothing Then
                        .ParticipantHouseholdId = mParticipant.Household.HouseholdId
                    Else
                        .ParticipantHouseholdId = Nothing
                    End If

                End If
            End With
            ' Without a state WIC id, nothing is fetched, bound or reconciled.
            If Not mParticipant.StateWicId Is Nothing Then
                setHistoryItems = Instance.FoodInstrumentServiceAgent.GetFISetHistory(mParticipant.StateWicId)
                historyItems = Instance.FoodInstrumentServiceAgent.GetFIHistory(mParticipant.StateWicId)

                CtlFIHistory.FISetHistoryItems = setHistoryItems
                CtlFIHistory.FIHistoryItems = historyItems
                CtlFIHistory.Certifications = mParticipant.Certifications
                CtlFIHistory.BindItems()
                CtlFIHistory.Refresh()

                ' The scan below groups the member's sets by LastUseDate, newest group first. It
                ' looks for the newest group that still has an unpaid instrument that is not
                ' voided; that group's date becomes maxPrintedDate.
                Dim unpaidInstrumentsVoided As Boolean
                Dim maxPrintedDate As Date = System.DateTime.MinValue
                Dim unpaidInstrumentsCount As Integer = 0
                ' The sets are fetched again as FoodInstrumentSets, separately from the set
                ' history bound above. The scan and the add-set search below read LastUseDate and
                ' the Added flag from these.
                Dim memberFoodInstrumentSets As FoodInstrumentSets = Instance.FoodInstrumentServiceAgent.GetFoodInstrumentSetsForMember(mParticipant.StateWicId)
                ' Sorting in descending order puts equal LastUseDate values next to each other, so
                ' a change of date marks the end of a group.
                memberFoodInstrumentSets.Sort("LastUseDate", SortDirection.Descending)
                Dim currentSetId As Date = System.DateTime.MinValue
                Dim fisToCheck As New WIC.FoodInstruments.FoodInstruments
                Dim currentFoodInstrumentSet As FoodInstrumentSet
                Dim fis As WIC.FoodInstruments.FoodInstruments
                Dim currentFoodInstrument As FoodInstrument

                For Each currentFoodInstrumentSet In CType(memberFoodInstrumentSets, ArrayList)
                    ' The check runs only on a date change after the first set. Example: sets
                    ' dated D3, D3, D2, with D3 newer. Both D3 sets are collected; at the D2 set
                    ' the D3 group is checked. If any unpaid instrument in it is not voided,
                    ' maxPrintedDate becomes D3 and the scan stops. Otherwise the list is cleared
                    ' and collection of the D2 group begins.
                    If (currentFoodInstrumentSet.LastUseDate <> currentSetId) And (currentSetId <> System.DateTime.MinValue) Then
                        If CType(fisToCheck, ArrayList).Count > 0 Then
                            unpaidInstrumentsVoided = fisToCheck.AllUnpaidInstrumentsVoided()
                            If unpaidInstrumentsVoided = False Then 'picked the max printed date
                                unpaidInstrumentsCount += 1
                                maxPrintedDate = currentSetId
                                Exit For
                            Else
                                CType(fisToCheck, ArrayList).Clear()
                            End If
                        End If
                    End If
                    ' The current set's instruments are added after the check, so they belong to
                    ' the group that starts at this set's date.
                    fis = Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsByFoodInstrumentSetID(currentFoodInstrumentSet.FoodInstrumentSetID)
                    If Not fis Is Nothing Then
                        For Each currentFoodInstrument In CType(fis, ArrayList)
                            CType(fisToCheck, ArrayList).Add(currentFoodInstrument)
                        Next
                    End If
                    ' currentSetId tracks the date of the group being collected. An early Exit For
                    ' leaves it at the date just chosen.
                    currentSetId = currentFoodInstrumentSet.LastUseDate

                Next

                ' The last group is never followed by a date change, so it is checked here. After
                ' an early exit the list still holds the chosen group, so this repeats that check
                ' with the same date. The count can then reach 2, but it is only ever compared
                ' with zero.
                If CType(fisToCheck, ArrayList).Count > 0 Then    'Verify if any unpaid(printed) instrument in the last set
                    unpaidInstrumentsVoided = fisToCheck.AllUnpaidInstrumentsVoided()
                    If unpaidInstrumentsVoided = False Then    'picked the max printed date
                        unpaidInstrumentsCount += 1
                        maxPrintedDate = currentSetId
                    End If
                End If

                Dim memberChanged As Boolean = False
                ' With no unpaid group, the last date to use is reset to DateTime.MinValue;
                ' otherwise it takes the chosen group's date. In either case memberChanged is
                ' raised only when the stored value differs.
                If unpaidInstrumentsCount = 0 Then   'Has no unpaid instrument
                    If mParticipant.Member.LastDateToUseOnWicChecks <> System.DateTime.MinValue Then
                        mParticipant.Member.LastDateToUseOnWicChecks = System.DateTime.MinValue
                        memberChanged = True
                    End If

                Else
                    If mParticipant.Member.LastDateToUseOnWicChecks <> maxPrintedDate Then
                        mParticipant.Member.LastDateToUseOnWicChecks = maxPrintedDate
                        memberChanged = True
                    End If
                End If

                'Verify if certification has been set to Add, if yes then retrieve its setid, 
                'if setid not null will check if this set is paid, if paid will set that certification's setid to null
                If Not mParticipant.Certification Is Nothing Then
                    If mParticipant.Certification.AddSetId > 0 Then
                        Dim unpaidAddSets As Boolean = False
                        Dim addSetFIS As WIC.FoodInstruments.FoodInstruments
                        Dim addedFoodInstrumentSets As New FoodInstrumentSets
                        Dim searchFilters As New Filters
                        ' The filters pick the member's sets flagged as added whose PRINTEDFDTU
                        ' falls after the certification's effective date and on or before its end
                        ' date.
                        searchFilters.Add(New Filter("PRINTEDFDTU", OperatorType.Greater, mParticipant.Certification.EffectiveDate))
                        searchFilters.Add(New Filter("PRINTEDFDTU", OperatorType.LessOrEqual, mParticipant.Certification.EndDate))
                        searchFilters.Add(New Filter("Added", OperatorType.Equal, True))
                        addedFoodInstrumentSets = memberFoodInstrumentSets.Search(searchFilters)

                        If CType(addedFoodInstrumentSets, ArrayList).Count > 0 Then
                            ' The highest set id comes first. The loop therefore stops at the
                            ' highest-id added set that has unpaid, non-voided instruments.
                            addedFoodInstrumentSets.Sort("FoodInstrumentSetID", SortDirection.Descending)

                            For Each addedFoodInstrumentSet As FoodInstrumentSet In CType(addedFoodInstrumentSets, ArrayList)

                                addSetFIS = Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsByFoodInstrumentSetID(addedFoodInstrumentSet.FoodInstrumentSetID)
                                If Not addSetFIS Is Nothing AndAlso Not addSetFIS.AllUnpaidInstrumentsVoided Then
                                    unpaidAddSets = True
                                    If mParticipant.Certification.AddSetId <> addedFoodInstrumentSet.FoodInstrumentSetID Then
                                        mParticipant.Certification.AddSetId = addedFoodInstrumentSet.FoodInstrumentSetID
                                        memberChanged = True
                                    End If
                                    Exit For

                                End If
                            Next
                        End If

                        ' AddSetId was above zero to reach this point, so resetting it to zero is
                        ' always a real change, and memberChanged is set unconditionally.
                        If Not unpaidAddSets Then
                            mParticipant.Certification.AddSetId = 0
                            memberChanged = True
                        End If
                    End If
                End If

                ' SaveChanges runs only when a reconciliation above changed the member or the
                ' certification, so opening the tab saves nothing otherwise.
                If memberChanged Then
                    Me.SaveChanges(True, False, False)
                End If
            End If

        Catch ex As Exception
            ' Exceptions go back to the tab handler, which reports them. The cursor reset after
            ' the Try is skipped in that case.
            Throw ex
        Finally
            historyItems = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
