' Restricts and restores the participant folder's menus, toolbar buttons and data sections
' according to whether the participant's household has unresolved EBT benefit messages or an
' unfinished household change. ShowEBTOptions shows or hides the EBT menu items. When showing
' them, it passes the household's pending EBT issuance status to LockParticipantFolder.
' LockParticipant_Void sets the shared flag mHadPreviousEBTPending when it has to lock the folder,
' and LockParticipant_None clears it while undoing both locks. The remaining helpers read
' mParticipant and mMembers to look up households, decide whether to warn about stale
' breastfeeding or homeless verification, check certification state, pick the first readable tab,
' and copy a child's breastfeeding data onto the mother's postpartum infant record.
Imports System.Resources
Imports System.Text
Imports DRALENIA.BPDS.BusinessObject
Imports DRALENIA.BPDS.BusinessObjectCollection
Imports DRALENIA.BPDS.BusinessRules
Imports DRALENIA.BPDS.Windows.Controls
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Common.LoggingManager
Imports WIC.Common.Utilities
Imports WIC.Communication.AppStateListener
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Windows.Breastfeeding.Forms.Breastfeeding
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.FoodInstruments.Forms
Imports WIC.Windows.FoodInstruments.Forms.FoodBenefitAdjustment
Imports WIC.Windows.Forms
Imports WIC.Windows.Participant
Imports WIC.Windows.Reporting.Forms
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.CertGuidedScript.Forms
Imports WIC.Common.Constants
Imports WIC.Windows.Inventory
Imports WIC.Windows.Inventory.Forms
Imports WIC.Common.IntegratorMessages.UIViewObjects
Imports WIC.Shared.Controls
Imports WIC.Windows.FoodInstruments.Forms.PrintEbtReceipt
Imports WIC.Reporting.BusinessLogic
Imports WIC.Utilities
Imports WIC.CertGuidedScript

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Lock Participant Folder "

    ''' <summary>
    ''' Tries to resolve pending EBT benefit messages before locking anything. If they are resolved,
    ''' any household ID change record is marked day-rolled and saved. If they are not, the folder
    ''' is locked: every data section is disabled, and so are all participant activities except
    ''' reinstate, the issuance, EBT and imaging menu items, and three toolbar buttons.
    ''' </summary>
    Private Sub LockParticipant_Void()

        ' This notice appears before VerifyPendingVoidProcessed, which shows its own success or
        ' failure box, so the user sees two messages in sequence.
        MsgBox("There were pending EBT Benefit Messages found! We will attempt to resolove these automatically.", MsgBoxStyle.OkOnly, Me.Text)

        If VerifyPendingVoidProcessed() Then

            ' GsChangeHouseholdId is Nothing when no household change is recorded, and then
            ' nothing is saved.
            If Not IsNothing(mParticipant.GsChangeHouseholdId) Then
                mParticipant.GsChangeHouseholdId.SetStatus(ChangeHouseholdIdTypeEnum.DayRolled, True)
                ' The object returned by the save replaces the in-memory record, so later reads
                ' see the saved status.
                mParticipant.GsChangeHouseholdId = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveGSChangeHouseholdId(mParticipant.GsChangeHouseholdId)
            End If

        Else
            ' Marks that this folder was locked for unresolved EBT messages; LockParticipant_None
            ' resets it to False.
            mHadPreviousEBTPending = True

            'Demographics
            DisableDemographics()

            'Food Prescription
            DisableFoodPrescription()

            'Health Information
            DisableHealthInfo()

            'Ht/Wt/Blood
            DisableHtWt()

            'Immunization
            DisableImmunization()

            'Income
            DisableIncomeContact()

            'Nutrition
            DisableNutritionContact()

            'Referrals
            DisableReferrals()

            'VENA
            DisableVenaContacts()

            ' Unlike the household-change lock, the Participant Activities menu itself stays
            ' enabled here; only its direct children other than reinstate are switched off.
            DisableParticipantActivities()

            miDocumentImaging.Enabled = False
            miIssueChecks.Enabled = False
            miEBTHHDemo.Enabled = False
            miCardDiagnostics.Enabled = False
            miEBTCardHist.Enabled = False
            miEBTTransHist.Enabled = False
            miPrintEBTAcctBal.Enabled = False
            miFoodAdjustmentWizard.Enabled = False
            miAddEBTSet.Enabled = False

            ' The toolbar buttons reach the same actions as the menu items, so both have to be
            ' disabled for the lock to hold.
            tbbCertification.Enabled = False
            tbbIssueChecks.Enabled = False
            tbbScheduleParticipantAppointment.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Disables all the menu items of <c>miParticipantActivities</c>
    ''' except <c>miReinstateTerminatedParticipant</c>, by setting
    ''' <c>Enabled</c> to <c>False</c>.
    ''' </summary>
    ''' <seealso cref="miParticipantActivities">MenuItems</seealso>
    ''' <seealso cref="miReinstateTerminatedParticipant">MenuItems</seealso>
    Private Sub DisableParticipantActivities()
        Dim mnuItem As MenuItem
        For Each mnuItem In miParticipantActivities.MenuItems
            ' Equals is checked against the reinstate item instance, so only that exact child is
            ' left as it was; only direct children of miParticipantActivities are visited.
            If Not mnuItem.Equals(miReinstateTerminatedParticipant) Then
                mnuItem.Enabled = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Disables every data section, warns that the given state WIC ID has a household change in
    ''' progress, then sets the Participant Activities menu according to whose change it is.
    ''' Issuance, EBT and imaging items and the three toolbar buttons are disabled whichever member
    ''' owns the change.
    ''' </summary>
    Private Sub LockParticipant_HouseholdChange(ByVal stateWicId As String)

        'Demographics
        DisableDemographics()

        'Food Prescription
        DisableFoodPrescription()

        'Health Information
        DisableHealthInfo()

        'Ht/Wt/Blood
        DisableHtWt()

        'Immunization
        DisableImmunization()

        'Income
        DisableIncomeContact()

        'Nutrition
        DisableNutritionContact()

        'Referrals
        DisableReferrals()

        'VENA
        DisableVenaContacts()


        MsgBox("State Wic ID: " + stateWicId + " is in the middle of a Household Change which must be completed before proceeding.", MsgBoxStyle.OkOnly, Me.Text)

        ' Example: if the open folder belongs to participant X and stateWicId is X, the menu stays
        ' open so the change can be finished here. If stateWicId belongs to another member Y, the
        ' whole menu is disabled until Y's change is completed.
        If stateWicId = mParticipant.StateWicId Then
            miParticipantActivities.Enabled = True

            ' Change Household ID is the only item this branch enables. Child items not named
            ' below keep whatever state they already had.
            miChangeHouseholdId.Enabled = True
            miToggleParticipantOnsite.Enabled = False
            miScheduleAppointment.Enabled = False
            miPrintParticipantAppointmentSchedule.Enabled = False
            miCertification.Enabled = False
            miAssignRiskFactors.Enabled = False
            miAssignVOCRiskFactors.Enabled = False
            btnAssignRiskFactors.Enabled = False
            miVocCertification.Enabled = False
            miBreastfeeding.Enabled = False
            miReviewCpaDeterminedFollowupInformation.Enabled = False

            miGeneratePendingTerminateNotice.Enabled = False
            miManuallyTerminateParticipant.Enabled = False
            miReinstateTerminatedParticipant.Enabled = False

            miProduceVocDocument.Enabled = False
            miWorkWithAnotherHouseholdMember.Enabled = False

            miManageAlerts.Enabled = False
            miManageNotes.Enabled = False

            miRemoveIncompleteCert.Enabled = False
            miPrintParticipantSummary.Enabled = False
            miPrintCertificationNotice.Enabled = False
            miAddEBTSet.Enabled = False

        Else
            ' Disabling the parent menu blocks every activity without touching each child's own
            ' Enabled state.
            miParticipantActivities.Enabled = False
        End If

        ' These run after both branches, so issuance and EBT tools are off regardless of which
        ' member owns the change.
        miDocumentImaging.Enabled = False
        miIssueChecks.Enabled = False
        miEBTHHDemo.Enabled = False
        miCardDiagnostics.Enabled = False
        miEBTCardHist.Enabled = False
        miEBTTransHist.Enabled = False
        miPrintEBTAcctBal.Enabled = False
        miFoodAdjustmentWizard.Enabled = False
        miAddEBTSet.Enabled = False

        tbbCertification.Enabled = False
        tbbIssueChecks.Enabled = False
        tbbScheduleParticipantAppointment.Enabled = False


    End Sub

    ''' <summary>
    ''' Undoes both lock methods when nothing is pending. It clears mHadPreviousEBTPending;
    ''' re-enables the activities menu, issuance, imaging and EBT items and the three toolbar
    ''' buttons; and then re-enables each data section. Child items of the activities menu that were
    ''' disabled individually are not re-enabled by this method.
    ''' </summary>
    Private Sub LockParticipant_None()

        mHadPreviousEBTPending = False

        miIssueChecks.Text = "&Issue Benefits"
        miIssueChecks.Enabled = True

        miParticipantActivities.Enabled = True
        'enable all participant activities that... lock process does not Disable
        miDocumentImaging.Enabled = True
        tbbCertification.Enabled = True
        tbbIssueChecks.Enabled = True
        tbbScheduleParticipantAppointment.Enabled = True

        ' Only Enabled is set here; whether these EBT items are visible is decided by
        ' ShowEBTOptions.
        miEBTHHDemo.Enabled = True
        miCardDiagnostics.Enabled = True
        miEBTCardHist.Enabled = True
        miEBTTransHist.Enabled = True
        miPrintEBTAcctBal.Enabled = True
        miFoodAdjustmentWizard.Enabled = True
        miAddEBTSet.Enabled = True


        'Demographics
        EnableDemographics()

        'Food Prescription
        EnableFoodPrescription()

        'Health/Info
        EnableHealthInfo()

        'Ht/Wt/Blood
        EnableHtWt()

        'Immunization
        EnableImmunization()

        'Income
        EnableIncomeContact()

        'Nutrition
        EnableNutritionContact()

        'Referrals
        EnableReferrals()

        'VENA
        EnableVenaContacts()


    End Sub

    ''' <summary>
    ''' Builds a CheckProcess for the current clinic and agency, asks it to process pending voids
    ''' for mParticipant, and tells the user the outcome. Only EBTIssuanceReturnCode.SUCCESS gives
    ''' True; every other code shows the unresolved message and gives False.
    ''' </summary>
    Private Function VerifyPendingVoidProcessed() As Boolean

        Dim verifyBenefitIssuance As CheckProcess = New CheckProcess(mClinicID, mAgencyID)

        Dim Code As EBTIssuanceReturnCode = verifyBenefitIssuance.VerifyPendingVoidProcessed(mParticipant)

        If Code = EBTIssuanceReturnCode.SUCCESS Then
            MsgBox("All Pending Benefit Messages were successfully resolved.", MsgBoxStyle.OkOnly, Me.Text)
            Return True
        Else
            MsgBox("There were Pending Benefit Messages that we could not resolve.", MsgBoxStyle.OkOnly, Me.Text)
        End If

        Return False

    End Function

#End Region ' Lock Participant Folder "

    ''' <summary>
    ''' Looks up the household a pending household change came from, in two service calls. The first
    ''' gets the old household ID from the change record's EBT ID and deserializes it from XML. If
    ''' that ID is not blank, the second fetches the household and deserializes it. A blank ID
    ''' returns a new, unfilled Household rather than Nothing. mParticipant.GsChangeHouseholdId must
    ''' be set before calling. Exceptions are passed to the caller.
    ''' </summary>
    Public Function GetOldHouseholdRecord() As Household
        Try

            Dim draleniaTranslator As New DRALENIA.BPDS.DataAccess.Translator

            Dim householdId As String = ""
            Dim householdIdXml As String = ""

            Dim oldHousehold As New Household

            householdIdXml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetOldHouseholdId(CType(mParticipant.GsChangeHouseholdId.HouseholdChangeEbtId, String))

            draleniaTranslator.fromXML(householdIdXml, householdId)

            ' Trim makes a whitespace-only ID count as blank, so no household fetch is attempted
            ' for it.
            If householdId.Trim().Length > 0 Then
                householdIdXml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetHousehold(householdId)

                draleniaTranslator.fromXML(householdIdXml, oldHousehold)

            End If

            ' The caller cannot tell an unfilled Household from a found one by Nothing checks.
            Return oldHousehold
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Uses the same two-call lookup as GetOldHouseholdRecord, but starts from the member's current
    ''' HouseholdId instead of the change record's EBT ID. Blank-ID handling, the unfilled-Household
    ''' result and rethrowing work the same way.
    ''' </summary>
    Public Function GetNewHouseholdRecord() As Household
        Try

            Dim draleniaTranslator As New DRALENIA.BPDS.DataAccess.Translator

            Dim householdId As String = ""
            Dim householdIdXml As String = ""

            Dim oldHousehold As New Household

            householdIdXml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetOldHouseholdId(CType(mParticipant.Member.HouseholdId, String))

            draleniaTranslator.fromXML(householdIdXml, householdId)

            If householdId.Trim().Length > 0 Then
                householdIdXml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetHousehold(householdId)

                draleniaTranslator.fromXML(householdIdXml, oldHousehold)

            End If

            Return oldHousehold
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' When show is True, shows and enables the EBT menu items and hides the paper-check items for
    ''' an EBT participant with no checks. It then re-applies the folder lock from the household's
    ''' pending EBT issuance status, so the lock can disable what was just enabled. When False, it
    ''' hides and disables the EBT items and leaves the lock alone. Errors go to HandleException
    ''' instead of propagating.
    ''' </summary>
    Private Sub ShowEBTOptions(ByVal show As Boolean)

        Try
            If show Then

                miEBTHHDemo.Visible = True
                miEBTHHDemo.Enabled = True

                miPrintEBTAcctBal.Visible = True
                miPrintEBTAcctBal.Enabled = True

                miEBTCardHist.Visible = True
                miEBTCardHist.Enabled = True
                miEBTTransHist.Visible = True
                miEBTTransHist.Enabled = True
                miFoodAdjustmentWizard.Visible = True
                miFoodAdjustmentWizard.Enabled = True

                miAddEBTSet.Visible = True
                miAddEBTSet.Enabled = True

                'Here we need to find out if Card Diagnostic menu option need to be shown
                If BusinessRules.EBTOffline() Then
                    miCardDiagnostics.Enabled = True
                    miCardDiagnostics.Visible = True
                Else
                    miCardDiagnostics.Enabled = False
                    miCardDiagnostics.Visible = False
                End If

                'For EBT Participant
                If mIsEBT AndAlso Not mHasChecks Then
                    miVoidChecks.Visible = False
                    miVoidChecks.Enabled = False

                    miMarkChecksAsLostStolen.Visible = False
                    miMarkChecksAsLostStolen.Enabled = False

                    miReprintChecksForCustodyChange.Visible = False
                    miReprintChecksForCustodyChange.Enabled = False

                    miAddReplaceSetOfChecks.Visible = False
                    miAddReplaceSetOfChecks.Enabled = False
                End If

                ' Runs after the enabling above so the lock state takes precedence; the pending
                ' lookup uses the form's StateWICId.
                LockParticipantFolder(WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.EBTIssuanceIsHouseholdPendingByStateWICID(Me.StateWICId))

            Else
                miEBTHHDemo.Visible = False
                miEBTHHDemo.Enabled = False
                miPrintEBTAcctBal.Visible = False
                miPrintEBTAcctBal.Enabled = False
                miEBTCardHist.Visible = False
                miEBTCardHist.Enabled = False
                miEBTTransHist.Visible = False
                miEBTTransHist.Enabled = False
                miFoodAdjustmentWizard.Visible = False
                miFoodAdjustmentWizard.Enabled = False
                miAddEBTSet.Visible = False
                miAddEBTSet.Enabled = False

                'Here we need to find out if Card Diagnostic menu option need to be shown
                If BusinessRules.EBTOffline() Then
                    miCardDiagnostics.Enabled = True
                    miCardDiagnostics.Visible = True
                Else
                    miCardDiagnostics.Enabled = False
                    miCardDiagnostics.Visible = False
                End If

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Drives the folder-level menu items from one flag. Summary printing, in the menu and on the
    ''' toolbar, gets both Visible and Enabled. Scanned documents only gets Enabled and stays
    ''' visible. The other items only change Visible.
    ''' </summary>
    Private Sub ShowCasOptions(ByVal show As Boolean)

        miPrintParticipantSummary.Visible = show
        miPrintParticipantSummary.Enabled = show
        tbbPrintSummary.Visible = show
        tbbPrintSummary.Enabled = show

        miBreastfeeding.Visible = show
        miWorkWithAnotherHouseholdMember.Visible = show
        miCloseParticipantFolder.Visible = show
        miManageAlerts.Visible = show
        miManageNotes.Visible = show

        miPrintParticipantAppointmentSchedule.Visible = show
        miReviewCpaDeterminedFollowupInformation.Visible = show
        miBreastfeedingPeerCounselorContacts.Visible = show
        miViewScannedDocuments.Enabled = show

    End Sub

    ''' <summary>
    ''' Covers the same items as ShowCasOptions but leaves the summary toolbar button and the
    ''' summary menu item's Enabled state unchanged.
    ''' </summary>
    Private Sub ShowStateOptions(ByVal show As Boolean)

        miPrintParticipantSummary.Visible = show
        miBreastfeeding.Visible = show
        miWorkWithAnotherHouseholdMember.Visible = show
        miCloseParticipantFolder.Visible = show
        miManageAlerts.Visible = show
        miManageNotes.Visible = show

        miPrintParticipantAppointmentSchedule.Visible = show
        miReviewCpaDeterminedFollowupInformation.Visible = show
        miBreastfeedingPeerCounselorContacts.Visible = show
        miViewScannedDocuments.Enabled = show

    End Sub

    ''' <summary>
    ''' True only when a certification exists, today is on or before the member's last date to use
    ''' checks, and that date is strictly after the certification end date. Example: with
    ''' certification end D, a last date of D+15 and today D+10 gives True; a last date equal to D
    ''' gives False.
    ''' </summary>
    Private Function IsValidLastDateToUseOnWicChecks() As Boolean
        Dim isValidDate As Boolean = False

        If Not IsNothing(mParticipant.Certification) Then
            If Date.Today <= mParticipant.Member.LastDateToUseOnWicChecks And _
                mParticipant.Member.LastDateToUseOnWicChecks > mParticipant.Certification.EndDate Then

                isValidDate = True
            End If
        End If

        Return isValidDate

    End Function

    ''' <summary>
    ''' Sets default tab in the participant folder based on permission
    ''' </summary>
    Private Sub SetDefaultTab()
        Try
            ' The ElseIf order sets the priority: staff who can read several sections open on the
            ' first match. If none match, the selected tab is left unchanged.
            If ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasDemographics) Then
                utcParticipantFolder.SelectedTab = upcDemographics.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasHeightWeightHistory) Then
                utcParticipantFolder.SelectedTab = upcHeightWeightBlood.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.Vena) Then
                utcParticipantFolder.SelectedTab = upcVena.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasRiskFactors) Then
                utcParticipantFolder.SelectedTab = upcRiskFactors.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasFoodInstrumentPrescription) Then
                utcParticipantFolder.SelectedTab = upcFoodPrescription.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasNutritionEducation) Then
                utcParticipantFolder.SelectedTab = upcNutritionEducation.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasChecksHistory) Then
                utcParticipantFolder.SelectedTab = upcChecksHistory.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasImmunizations) Then
                utcParticipantFolder.SelectedTab = upcImmunization.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasReferrals) Then
                utcParticipantFolder.SelectedTab = upcReferrals.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasHealthInformation) Then
                utcParticipantFolder.SelectedTab = upcHealthInformation.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasIncome) Then
                utcParticipantFolder.SelectedTab = upcIncomeHistory.Tab
            ElseIf ApplicationManager.CurrentStaffMember().HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.CasAppointments) Then
                utcParticipantFolder.SelectedTab = upcAppointments.Tab
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' For a member who is not terminated and has a certification, fetches the termination notice
    ''' by the current and pending certification IDs. Returns True only if the notice exists, has a
    ''' termination date later than Date.MinValue, and its notice period started today or earlier.
    ''' Terminated members and members without a certification return False without calling the
    ''' service.
    ''' </summary>
    Private Function IsTerminationPending() As Boolean
        If Not mParticipant.Member.IsTerminated AndAlso Not IsNothing(mParticipant.Certification) Then
            Dim pendingNotice As PendingTerminationNoticeListItem = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetPendingTerminationNotice(mParticipant.Member.CertificationId, mParticipant.Member.PendingCertificationId)
            If Not IsNothing(pendingNotice) AndAlso pendingNotice.PendingTerminationDate > Date.MinValue AndAlso _
                    pendingNotice.NoticePeriodStartDate <= Today Then
                Return True
            End If
            Return False
        End If
        Return False
    End Function

    ''' <summary>
    ''' Scans mMembers and stops at the first member with Child WIC status; an empty collection
    ''' gives False.
    ''' </summary>
    Private Function DoesChildExists() As Boolean
        Dim activeChildExists As Boolean = False
        For Each bomember As Member In mMembers
            If bomember.WicStatusCode = WicStatusCode.Child Then
                activeChildExists = True
                Exit For
            End If
        Next

        Return activeChildExists

    End Function

    ''' <summary>
    ''' Collects one "ID LastName,FirstName" line for the participant's child record and one for
    ''' each postpartum infant that is currently breastfed with a verified date before today. If any
    ''' lines were collected, it shows them between two resource strings as a warning and returns
    ''' True; otherwise it returns False with no message. True therefore means the user was warned.
    ''' </summary>
    Private Function ValidateVerifiedDateOfInfantOrChildren() As Boolean
        Dim sb As New StringBuilder
        Dim validVerifiedBfDate As Boolean = False

        If Not IsNothing(Participant.Child) Then
            ' A verified date of Date.MinValue is earlier than today, so a breastfed child with no
            ' recorded verification is listed.
            If Participant.Child.IsCurrentlyBreastfed And Participant.Child.BfVerifiedDate < Date.Today Then
                With sb
                    .Append(Participant.Child.StateWicId)
                    .Append(" ")
                    ' Names come from GetName over mMembers, so an ID not found among the members
                    ' is listed with blank names.
                    .Append(GetName(Participant.Child.StateWicId, True))
                    .Append(",")
                    .Append(GetName(Participant.Child.StateWicId, False))
                    .Append(ControlChars.NewLine)
                End With
            End If
        End If


        If Not IsNothing(mParticipant.PostPartumInfants) AndAlso mParticipant.PostPartumInfants.Count > 0 Then
            For Each infant As PostPartumInfant In mParticipant.PostPartumInfants
                If infant.IsCurrentlyBreastfed And infant.BreastfeedingVerifiedDate < Date.Today Then
                    With sb
                        .Append(infant.StateWicId)
                        .Append(" ")
                        .Append(GetName(infant.StateWicId, True))
                        .Append(",")
                        .Append(GetName(infant.StateWicId, False))
                        .Append(ControlChars.NewLine)
                    End With
                End If
            Next
        End If

        If sb.ToString.Trim.Length > 0 Then
            validVerifiedBfDate = True

            Dim message As New StringBuilder
            With message
                .Append(mResourceManager.GetString(10022D))
                .Append(ControlChars.NewLine)
                .Append(sb.ToString)
                .Append(mResourceManager.GetString(10035D))
            End With
            MsgBox(message.ToString, MsgBoxStyle.Exclamation, MessageBoxCaption)
        End If


        Return validVerifiedBfDate

    End Function

    ''' <summary>
    ''' Returns the LastName when nameFlag is True, or the FirstName when False, of the first
    ''' mMembers entry with the matching state WIC ID; returns an empty string when no member
    ''' matches.
    ''' </summary>
    Private Function GetName(ByVal stateWicId As String, ByVal nameFlag As Boolean) As String
        Dim name As String = ""

        For Each householdMember As Member In mMembers
            If householdMember.StateWicId = stateWicId Then
                If nameFlag Then
                    name = householdMember.LastName
                Else
                    name = householdMember.FirstName
                End If

                Exit For
            End If
        Next

        Return name

    End Function

    ''' <summary>
    ''' Same scan as DoesChildExists, but for Infant WIC status.
    ''' </summary>
    Private Function DoesInfantExists() As Boolean
        Dim activeInfantExists As Boolean = False

        For Each bomember As Member In mMembers
            If bomember.WicStatusCode = WicStatusCode.Infant Then
                activeInfantExists = True
                Exit For
            End If
        Next

        Return activeInfantExists

    End Function

    ''' <summary>
    ''' When the household is homeless and its verification date is set and more than 30 days old,
    ''' lists every member of mMembers in a warning and returns True. Example: verified 31 days ago
    ''' gives DateDiff 31, so the warning is shown; at 30 days it is not. With an empty mMembers
    ''' nothing is listed, so no warning is shown even when the date is stale.
    ''' </summary>
    Private Function ValidateHomelessVerifiedDate() As Boolean
        Dim sb As New StringBuilder
        Dim validHomelessVerifiedDate As Boolean = False

        If Not IsNothing(mParticipant.Household) Then
            If mParticipant.Household.IsHomeless And _
                    mParticipant.Household.HomeLessVerifiedDate <> Date.MinValue And _
                    DateDiff(DateInterval.Day, mParticipant.Household.HomeLessVerifiedDate, Date.Today) > 30 Then
                For Each householdMember As Member In mMembers
                    With sb
                        .Append(householdMember.StateWicId)
                        .Append(" ")
                        .Append(householdMember.LastName)
                        .Append(",")
                        .Append(householdMember.FirstName)
                        .Append(ControlChars.NewLine)
                    End With
                Next
            End If
        End If


        If sb.ToString.Trim.Length > 0 Then
            validHomelessVerifiedDate = True

            Dim message As New StringBuilder
            With message
                .Append(mResourceManager.GetString(10022D))
                .Append(ControlChars.NewLine)
                .Append(sb.ToString)
                .Append(mResourceManager.GetString(10046D))
            End With
            MsgBox(message.ToString, MsgBoxStyle.Exclamation, MessageBoxCaption)
        End If


        Return validHomelessVerifiedDate
    End Function

    ''' <summary>
    ''' Starts as True and becomes False if the certification has neither an end date nor an
    ''' ineligible date, or if a mid-certification assessment has started but not completed. With no
    ''' certification and no assessment the result stays True.
    ''' </summary>
    Private Function IsCertificationCompleted() As Boolean
        Dim certificationCompleted As Boolean = True

        If Not IsNothing(mParticipant.Certification) Then
            If mParticipant.Certification.EndDate = Date.MinValue And mParticipant.Certification.IneligibleDate = Date.MinValue Then
                certificationCompleted = False
            End If
        End If

        If Not IsNothing(mParticipant.MidCertificationAssessment) Then
            If mParticipant.MidCertificationAssessment.StartDate > Date.MinValue AndAlso _
                mParticipant.MidCertificationAssessment.CompletedDate = Date.MinValue Then
                certificationCompleted = False
            End If
        End If


        Return certificationCompleted
    End Function

    ''' <summary>
    ''' Links the breastfeeding mother's postpartum infant record with the child.
    ''' This should be a temporary fix until the data problem with the infant state id is solved.
    ''' </summary>
    Private Sub LinkParticipant()
        ' Loads the child record for the open participant. If it names a mother, loads her
        ' postpartum infants and copies the breastfeeding fields of mParticipant.Child onto the
        ' infant with the same state WIC ID, saving it when it changed or is new. With no mother
        ' ID, infants stays an empty collection and nothing is saved.
        Dim infants As New PostPartumInfants
        Dim childRecord As New Child
        childRecord = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetChild(mParticipant.StateWicId)

        If childRecord.MotherStateWicId <> String.Empty Then
            infants = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartumInfants(
                                                    0,
                                                    childRecord.MotherStateWicId,
                                                    "")
        End If

        If infants.Count > 0 Then
            For i As Integer = 0 To infants.Count - 1
                ' Each field below is assigned only when it differs; whether a save happens then
                ' rests on PropertyValuesHaveChanged or IsNew.
                If mParticipant.StateWicId = infants(i).StateWicId Then
                    If mParticipant.Child.AmountBreastfeedingCode <> infants(i).AmountBreastfeedingCode Then
                        infants(i).AmountBreastfeedingCode = mParticipant.Child.AmountBreastfeedingCode
                    End If
                    If mParticipant.Child.HasEverBreastfed <> infants(i).HasEverBeenBreastfed Then
                        infants(i).HasEverBeenBreastfed = mParticipant.Child.HasEverBreastfed
                    End If
                    If mParticipant.Child.IsCurrentlyBreastfed <> infants(i).IsCurrentlyBreastfed Then
                        infants(i).IsCurrentlyBreastfed = mParticipant.Child.IsCurrentlyBreastfed
                    End If
                    If mParticipant.Child.BfVerifiedDate <> infants(i).BreastfeedingVerifiedDate Then
                        infants(i).BreastfeedingVerifiedDate = mParticipant.Child.BfVerifiedDate
                    End If
                    If mParticipant.Child.BreastfeedingBeganDate <> infants(i).BreastfeedingBeganDate Then
                        infants(i).BreastfeedingBeganDate = mParticipant.Child.BreastfeedingBeganDate
                    End If
                    If mParticipant.Child.BreastfeedingEndDate <> infants(i).BreastfeedingEndDate Then
                        infants(i).BreastfeedingEndDate = mParticipant.Child.BreastfeedingEndDate
                    End If
                    If mParticipant.Child.SupplementalFeedingBeganDate <> infants(i).SupplementalFeedBeganDate Then
                        infants(i).SupplementalFeedBeganDate = mParticipant.Child.SupplementalFeedingBeganDate
                    End If
                    ' The infant was matched on mParticipant.StateWicId, so this differs only when
                    ' mParticipant.Child carries a different state WIC ID from mParticipant.
                    If mParticipant.Child.StateWicId <> infants(i).StateWicId Then
                        If childRecord.MotherStateWicId.Length > 0 Then
                            infants(i).StateWicId = mParticipant.Child.StateWicId

                        End If
                    End If

                    If infants(i).PropertyValuesHaveChanged Or _
                            infants(i).IsNew Then
                        WIC.ServiceAgents.Instance.ParticipantServicesAgent.SavePostPartumInfant(infants(i), Nothing)
                    End If
                End If
            Next
        End If
        infants = Nothing
        childRecord = Nothing
    End Sub

End Class
