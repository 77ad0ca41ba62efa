' Saves the participant folder's edits and runs the follow-up work that a saved change triggers.
' SaveChanges first decides whether saving is allowed at all, using the read-only flags, the
' application mode, the certification state and change detection. It then asks the user (unless
' told not to), verifies the active tab and saves through the service agents. A switch between
' BreastFeeding and NonBreastFeeding adds steps for stop reasons, prescriptions and infants. The
' form-level fields mParticipant, mOriginalParticipant, mSelectedIndex, mHasSaved and
' mParticipantChanged carry state between these steps, and ToggleOnSite calls SaveChanges first.
Option Explicit On 

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Text

Imports DRALENIA.BPDS
Imports WIC.Windows.Forms
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Security
Imports WIC.Shared
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.FoodInstruments

Imports WIC.Windows.Reporting
Imports WIC.Windows.Participant
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Calendar

Imports WIC.Windows.Inventory
Imports ServiceAgents = WIC.ServiceAgents


#Region "frmParticipantFolderWindows"

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Private class level variables"

#End Region

#Region "Public interface"

    'Saves changes to the Participant and returns operation success or failure
    Public Function SaveChanges(Optional ByVal hideMsgboxes As Boolean = False, _
        Optional ByVal Formclosing As Boolean = False, _
        Optional ByRef CancelExit As Boolean = False) As Boolean

        ' The Catch sets CancelExit, reselects the tab at mSelectedIndex and rethrows. The Finally
        ' restores the default cursor on every exit path, including the early return.
        Try

            ' This stays True unless the user picks Cancel, so a call that saves nothing still
            ' returns True. That happens in read-only mode, when nothing changed, or when the user
            ' picks No.
            Dim updateSuccessful As Boolean = True

            'only save when not in an offsite read only mode
            Dim shouldSave As Boolean = True
            ' Both conditions must hold here; IsReadOnlyAppMode below blocks saving on its own.
            If (BusinessRules.TheStateUsesLocalMIMETOServers AndAlso Utilities.IsReadOnlyMode) Then
                shouldSave = False
            End If

            If Utilities.IsReadOnlyAppMode Then
                shouldSave = False
            End If

            ' This uses non-short-circuit And, so all three operands are evaluated.
            ' OffSiteStandAlone and HouseholdProxyAtLocalAgency skip everything and return True.
            If Utilities.ApplicationMode <> Utilities.ApplicationModeType.OffSiteStandAlone And Utilities.ApplicationMode <> Utilities.ApplicationModeType.HouseholdProxyAtLocalAgency And shouldSave Then

                ' The save path runs only when InvokeCGS is False, the certification is completed
                ' and no certification is pending. Because And does not short-circuit,
                ' IsCertificationCompleted is called even when InvokeCGS is True.
                If (Not InvokeCGS And IsCertificationCompleted()) And _
                    Not (mParticipant.Certification IsNot Nothing AndAlso mParticipant.Certification.IsPending) Then

                    ' When ParticipantChanged reports no change there is no prompt and no save,
                    ' and the function returns True.
                    If ParticipantChanged(Formclosing) Then
                        Dim result As Integer
                        ' Passing hideMsgboxes behaves as if the user answered Yes, so the save
                        ' runs silently.
                        If hideMsgboxes Then
                            result = DialogResult.Yes
                        Else
                            ' The answer is kept as an Integer and compared with DialogResult
                            ' values below; the caption is the text of the current tab.
                            result = MessageBox.Show("Do you want to save?", _
                            utcParticipantFolder.Tabs(Me.mSelectedIndex).Text, _
                            MessageBoxButtons.YesNoCancel)
                        End If

                        'Prompt the user to save-result is ok
                        If result = DialogResult.Yes Then

                            ' The wait cursor is reset by the Finally block, not on this path.
                            Me.Cursor = Cursors.WaitCursor
                            mShouldSaveChangesActuallySave = True

                            'Verify what is on active screen
                            If upcDemographics.Tab.Index = mSelectedIndex Then
                                ' Only the active tab is verified: Demographics or Health
                                ' Information. The halo is cleared before verification and the
                                ' header is rebuilt after it; any other tab saves without
                                ' verifying.
                                ClearHalo()
                                CtlDemographics.Verify()
                                SetFormHeader()
                            ElseIf upcHealthInformation.Tab.Index = mSelectedIndex Then
                                ClearHalo()
                                CtlHealthInformation.Verify(True)
                                SetFormHeader()
                            End If

                            '10692 display screen to ask if they are removing all RFs due to category change between BF and NBP
                            If (mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding AndAlso _
                                CtlDemographics.OriginalParticipant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding) OrElse _
                                (mParticipant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding AndAlso _
                                CtlDemographics.OriginalParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding) Then
                                'Members are removed from Pending BF Women or Children and given other clinic staff assignments
                                'When a woman's status changed to NBP, it is important to remove all category flags assigned to the children
                                'The removal of these flags keeps the women off the BFW Priority lists
                                Dim postpartumInfantList As New WIC.Participant.PostPartumInfants
                                ' If no postpartum infants come back (Nothing or an empty list),
                                ' no dialog is shown and the stop reasons are left as they are.
                                postpartumInfantList = ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartumInfants(0, mParticipant.StateWicID, "")
                                If postpartumInfantList Is Nothing OrElse postpartumInfantList.Count <= 0 Then
                                    'display no msg
                                Else
                                    ' This guarantees a collection to strip, so the loop below
                                    ' always has a target.
                                    If mParticipant.PostpartumInfantBfStopReasons Is Nothing Then
                                        mParticipant.PostpartumInfantBfStopReasons = New PostpartumInfantBfStopReasons
                                    End If

                                    ' Because the loop walks backwards, this list ends up
                                    ' reversed. For example, stop reasons [A,B,C] become [C,B,A]
                                    ' here.
                                    Dim removedStopReasons As New PostpartumInfantBfStopReasons
                                    If mParticipant.PostpartumInfantBfStopReasons IsNot Nothing Then
                                        ' Walk backwards because each pass removes the current
                                        ' item. Each reason is kept aside and is deleted through
                                        ' the service only once the category change is accepted.
                                        For i As Integer = mParticipant.PostpartumInfantBfStopReasons.Count - 1 To 0 Step -1
                                            removedStopReasons.Add(mParticipant.PostpartumInfantBfStopReasons.Item(i))
                                            mParticipant.PostpartumInfantBfStopReasons.Remove(mParticipant.PostpartumInfantBfStopReasons.Item(i))
                                        Next
                                    End If

                                    ' The dialog is modal and gets the live mParticipant, so edits
                                    ' it makes apply directly; a Result of False means the
                                    ' category change was rejected.
                                    Dim frmMothersCategoryChange As New frmMothersWicCategoryChange
                                    frmMothersCategoryChange.Icon = CType(Me.Icon?.Clone(), System.Drawing.Icon)
                                    frmMothersCategoryChange.Participant = mParticipant
                                    frmMothersCategoryChange.ShowDialog()
                                    If frmMothersCategoryChange.Result = False Then 'cancel out the bfStopReason edits
                                        ' A rejected change reverts the member and certification
                                        ' status codes and the end date from mOriginalParticipant.
                                        ' It also puts back the stop reasons, in the reversed
                                        ' order they were collected. Because the status is
                                        ' reverted, the same BF/NBP test further down then fails
                                        ' and prescriptions are left alone.
                                        mParticipant.Member.WicStatusCode = mOriginalParticipant.Member.WicStatusCode
                                        mParticipant.Certification.WicStatusCode = mOriginalParticipant.Certification.WicStatusCode
                                        mParticipant.Certification.EndDate = mOriginalParticipant.Certification.EndDate
                                        mParticipant.PostpartumInfantBfStopReasons = removedStopReasons
                                    Else
                                        ' An accepted change deletes each set-aside reason through
                                        ' the service at once, before SaveParticipant runs.
                                        For i As Integer = 0 To removedStopReasons.Count - 1
                                            ServiceAgents.Instance.ParticipantServicesAgent.DeletePostpartumInfantBfStopReason(removedStopReasons.Item(i))
                                        Next
                                    End If
                                End If
                            End If

                            If mParticipant.FixedLocationListItem IsNot Nothing Then
                                mFixedLocationListUpdated = True
                            End If


                            ' mHasSaved is cleared before ModifyMothersPrescription; if it is True
                            ' after that call, the basic save and the risk-factor save below are
                            ' skipped.
                            mHasSaved = False

                            ' When ModifyMothersPrescription returns False, the Else branch throws
                            ' away the edits by copying the original back. updateSuccessful still
                            ' stays True in that case.
                            If ModifyMothersPrescription() Then

                                If Not mHasSaved Then
                                    ' The change flag is captured before SaveParticipant replaces
                                    ' mParticipant; it decides later whether the participant list
                                    ' is refreshed.
                                    mParticipantChanged = mParticipant.Member.PropertyValuesHaveChanged()

                                    'Save the participant (basic save that saves out whatever values are in memory)
                                    mParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mParticipant)

                                    'Save the risk factors so Batch Certification
                                    'will qualify the participant correctly.
                                    If mParticipant.Certification IsNot Nothing Then
                                        ' Risk factors are saved again only for a valid
                                        ' certification, and only when the service reports a
                                        ' risk-factor change for this StateWicID.
                                        If mParticipant.Certification.IsValid Then
                                            If ServiceAgents.Instance.ParticipantServicesAgent.HasChangeInRiskfactors(mParticipant.Member.StateWicID) Then
                                                mParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveRiskFactors(mParticipant)
                                            End If

                                        End If

                                    End If
                                End If


                                ' Only pregnant participants go through the breastfeeding-amount
                                ' check, which compares against the pre-save snapshot.
                                If mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Then
                                    ModifyPrescriptionIfPregnantAndBFAmountChanged()
                                End If

                                ' This resource manager supplies messages 10682 and 10681 for the
                                ' infant notices below.
                                Dim msgResourceManager As New ResourceManager
                                ' CtlDemographics.OriginalParticipant is still the pre-save
                                ' snapshot here, because it is reassigned only after the save
                                ' completes, so this repeats the earlier category-switch test.
                                If (mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding AndAlso _
                                    CtlDemographics.OriginalParticipant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding) OrElse _
                                    (mParticipant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding AndAlso _
                                    CtlDemographics.OriginalParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding) Then
                                    'participant changed between BF and NBP

                                    If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.PrescriptionDeletion) OrElse _
                                        WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.PrescriptionDeletion) Then
                                        ' Prescriptions are replaced only for staff with Modify or
                                        ' Add access to PrescriptionDeletion; the infant handling
                                        ' below runs regardless.
                                        Dim prescriptionList As New FoodPrescriptions
                                        Dim currentPrescription As New FoodPrescription

                                        'If partic switched category, you must remove the current prescription and assign the new rx
                                        prescriptionList = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(Me.StateWICId, Date.Today, mParticipant.Member.DateOfBirth)
                                        ' The list is sorted newest first, and the loop deletes
                                        ' every prescription dated today or later and stops at the
                                        ' first earlier one. For dates of today+10, today and
                                        ' today-30, the first two are deleted and the third ends
                                        ' the loop.
                                        If prescriptionList.Count > 0 Then
                                            'replace the active prescription. Delete the current active and the future prescriptions, insert a copy of the default prescription
                                            prescriptionList.Sort("PrescriptionDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)

                                            For Each currentPrescription In prescriptionList
                                                'delete all prescriptions that are of a higher date. should be no more than 2
                                                If currentPrescription.PrescriptionDate < Date.Today Then
                                                    Exit For
                                                End If
                                                'remove the future prescription, the Prescription screen determines which to keep based on the new status code
                                                ServiceAgents.Instance.FoodInstrumentServiceAgent.DeleteFoodPrescription(Me.StateWICId, currentPrescription.PrescriptionDate)
                                            Next
                                        End If

                                        ' The default prescription is stamped with the new status
                                        ' code and saved only if it has at least one item. The
                                        ' participant's prescriptions are then reloaded so memory
                                        ' matches the service.
                                        Dim defaultPrescription As FoodPrescription
                                        defaultPrescription = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetDefaultFoodPrescription(Me.StateWICId)
                                        If defaultPrescription IsNot Nothing AndAlso defaultPrescription.FoodPrescriptionItems IsNot Nothing AndAlso defaultPrescription.FoodPrescriptionItems.Count > 0 Then
                                            defaultPrescription.WicStatusCode = mParticipant.Member.WicStatusCode
                                            ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodPrescription(defaultPrescription)
                                            mParticipant.FoodPrescriptions = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(Me.StateWICId, Date.Today, mParticipant.Member.DateOfBirth)
                                        End If
                                    End If

                                    '*************************************do not reorder. this must come before instruction focus is called****************************
                                    'infants might have to change category with their mother. Save infant rf info as well
                                    Dim PostPartumInfants2 As New WIC.Participant.PostPartumInfants
                                    ' Walking backwards lets RemoveAt drop entries without
                                    ' skipping any. An entry is removed if it has an empty
                                    ' StateWicId or if its child's MotherStateWicId is not this
                                    ' participant.
                                    PostPartumInfants2 = ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartumInfants(0, mParticipant.StateWicID, "")
                                    If PostPartumInfants2 IsNot Nothing Then
                                        For i As Integer = PostPartumInfants2.Count - 1 To 0 Step -1
                                            If PostPartumInfants2.Item(i).StateWicId <> "" Then
                                                Dim childParticipant As Participant
                                                childParticipant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(PostPartumInfants2.Item(i).StateWicId)
                                                If childParticipant.Child.MotherStateWicId <> mParticipant.StateWicId Then
                                                    'identify which participants are infants of the partic, if the infant has a diff mother, remove the listitem
                                                    PostPartumInfants2.RemoveAt(i)
                                                End If
                                            Else
                                                PostPartumInfants2.RemoveAt(i)
                                            End If
                                        Next

                                        ' For each remaining infant, the participant record is
                                        ' loaded and its risk factors are saved only when its
                                        ' certification is valid. Message 10682 is shown once
                                        ' afterwards, with each #NL# turned into a line break.
                                        If PostPartumInfants2.Count > 0 Then
                                            For i As Integer = 0 To PostPartumInfants2.Count - 1 Step 1
                                                Dim childParticipant As Participant
                                                childParticipant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(PostPartumInfants2.Item(i).StateWicId)
                                                If childParticipant.Certification IsNot Nothing Then
                                                    If childParticipant.Certification.IsValid Then
                                                        ServiceAgents.Instance.ParticipantServicesAgent.SaveRiskFactors(childParticipant)
                                                    End If
                                                End If
                                            Next

                                            Dim sInstrFocus As String = ""
                                            sInstrFocus = msgResourceManager.GetString(10682)
                                            sInstrFocus = sInstrFocus.Replace("#NL#", ControlChars.NewLine)
                                            MessageBox.Show(sInstrFocus, _
                                            Me.utcParticipantFolder.Tabs(Me.mSelectedIndex).Text, _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Information)
                                        ElseIf mParticipant.Member.CertificationId > 0 And Not mParticipant.Member.IsTerminated Then ' issue 10801 do not display unless partic is active
                                            ' Message 10681 appears only when no infants are
                                            ' linked and the participant has a CertificationId
                                            ' above zero and is not terminated. If the infant list
                                            ' came back Nothing, no message is shown at all.
                                            MessageBox.Show(msgResourceManager.GetString(10681), _
                                            Me.utcParticipantFolder.Tabs(Me.mSelectedIndex).Text, _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Information)
                                        End If
                                    End If
                                End If
                                '*************************************************************************************************************************************

                                If mParticipantChanged Then
                                    ' The list is refreshed only when the member's property values
                                    ' changed before the save.
                                    RefreshParticipantList("")
                                End If

                                ' Batch issuance resolution is updated for the household, using
                                ' the agency, clinic and household IDs of the Participant
                                ' property.
                                If BusinessRules.UsesBatchIssuance Then
                                    Dim batchIssuance As New BenefitValidatorSp
                                    batchIssuance.UpdateBatchIssueResolution(Participant.Member.AgencyId, Participant.Member.ClinicId, Participant.Member.HouseholdId)
                                End If

                                ' The controls are rebound so they show the values the services
                                ' returned.
                                SetParticipantOnControls()

                                'Add the tasks Completed for Recording the Statistics
                                If upcDemographics.Tab.Index = mSelectedIndex Then
                                    ' One staff task is recorded per save for the active tab; the
                                    ' two tab checks are independent.
                                    ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.DemographicsUpdated, 1)

                                End If

                                If upcHealthInformation.Tab.Index = mSelectedIndex Then
                                    ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.HealthInformation, 1)

                                End If

                                'Set OriginalParticipant to the saved participant
                                mOriginalParticipant = mParticipant.Copy()
                                ' A fresh snapshot becomes the baseline, so the next change check
                                ' compares against what was just saved.
                                CtlDemographics.OriginalParticipant = mOriginalParticipant
                            Else
                                'reset
                                mParticipant = mOriginalParticipant.Copy()
                                mSelectedIndex = utcParticipantFolder.SelectedTab.Index
                                SetParticipantOnControls()

                            End If


                        ElseIf result = DialogResult.No Then
                            'Discard any unsaved work
                            CtlHealthInformation.TerminateMother = False 'this way you dont relaunch the termination reason screen on no
                            'the information below is required so that a second save does not fail
                            mOriginalParticipant.AnthropContacts = mParticipant.AnthropContacts
                            ' Risk factors are copied only when the current list is non-empty;
                            ' Nothing or an empty list leaves the original's risk factors in place
                            ' for the copy below.
                            mOriginalParticipant.BloodworkItems = mParticipant.BloodworkItems
                            If mParticipant.CertRiskFactorListItems IsNot Nothing Then
                                If mParticipant.CertRiskFactorListItems.Count > 0 Then
                                    mOriginalParticipant.CertRiskFactorListItems = mParticipant.CertRiskFactorListItems
                                End If
                            End If

                            ' The discard copies the snapshot back into mParticipant, and
                            ' mSelectedIndex follows the tab now shown.
                            mParticipant = mOriginalParticipant.Copy()
                            mSelectedIndex = utcParticipantFolder.SelectedTab.Index
                            SetParticipantOnControls()
                        ElseIf result = DialogResult.Cancel Then
                            ' Cancel reverts nothing: the edits stay in memory, the function
                            ' returns False and CancelExit tells the caller to stop.
                            CancelExit = True
                            updateSuccessful = False

                        End If
                    End If
                Else
                    ' When saving is not allowed, the staff ID from Demographics is carried onto
                    ' the member. InvokeCGS is cleared so the next call can take the save path.
                    If CtlDemographics.StaffID <> "" Then
                        mParticipant.Member.UserProfileId = CtlDemographics.StaffID
                    End If

                    InvokeCGS = False

                End If
            End If

            Return updateSuccessful

        Catch ex As Exception
            ' Control goes back to the tab that was active when the save started before the
            ' exception is passed on.
            CancelExit = True
            utcParticipantFolder.SelectedTab = utcParticipantFolder.Tabs(mSelectedIndex)
            Throw
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Function
    ''' <summary>
    ''' The prior breastfeeding amount and the multiple-births flag come from mOriginalParticipant,
    ''' and the health-information control compares them with mParticipant. Only
    ''' mParticipant.Pregnancy is checked for Nothing before the original's pregnancy is read.
    ''' </summary>
    Private Sub ModifyPrescriptionIfPregnantAndBFAmountChanged()
        If Not mParticipant.Pregnancy Is Nothing Then
            Dim priorBfAmount As String = mOriginalParticipant.Pregnancy.BFAmtDuringPreg
            Dim priorIsExpectingMultipleBirths As Boolean = mOriginalParticipant.Pregnancy.IsExpectingMultipleBirths
            Me.CtlHealthInformation.ModifyPrescriptionIfPregnantAndBFAmountChanged(mParticipant, priorBfAmount, priorIsExpectingMultipleBirths)
        End If
    End Sub


    ''' <summary>
    ''' A save with prompts runs first; if it returns False (the user cancelled), nothing else
    ''' happens. With ChangeOnPremisesAttendance Modify permission, the on-site dialog opens
    ''' preloaded with the member's IDs and current on-premises date. Otherwise message 5001 is
    ''' shown with its #MSG# replaced by message 5008.
    ''' </summary>
    Public Sub ToggleOnSite()
        Try
            'Prompt to save changes
            'if successful save, proceed with on premise setting
            If Me.SaveChanges(False, False, False) Then

                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.ChangeOnPremisesAttendance) Then
                    Dim frm As New frmParticipantOnSite
                    With frm
                        .StateWicId = mParticipant.Member.StateWicId
                        .HouseholdId = mParticipant.Member.HouseholdId
                        .OnPremisesDate = mParticipant.Member.OnPremisesDate
                    End With

                    ' Only an OK result reloads the member from the service, so the form shows the
                    ' new on-premises state.
                    If frm.ShowDialog(Me) = DialogResult.OK Then
                        'Change accepted-participant OnPremises
                        mParticipant.Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mParticipant.Member.StateWicId)
                    End If
                    frm.Dispose()

                Else
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5008)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a list item carrying just the participant's StateWicId and HouseholdId and opens the
    ''' appointment-schedule report dialog modally; nothing is saved first.
    ''' </summary>
    Public Sub PrintAppointmentSchedule()

        Try
            Dim item As New MemberListItem
            item.StateWicId = mParticipant.Member.StateWicId
            item.HouseholdId = mParticipant.Member.HouseholdId

            Dim frm As New frmGenerateParticipantAppointmentSchedule
            frm.MemberListItem = item

            frm.ShowDialog()

            item = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Returns False unless the certification exists and is valid. Otherwise it loads the member's
    ''' on-site issuance, works out the benefit period from the certification start date and reports
    ''' True only when no benefits exist and issuance was not cancelled.
    ''' </summary>
    Private Function HasAvailableBenefits() As Boolean

        Try
            HasAvailableBenefits = False

            If Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsValid Then

                Dim benefitCheck As New CheckProcess(mClinicID, mAgencyID)

                Dim issuance As MemberIssuance
                ' Only the first entry returned for this household and participant is used.
                issuance = benefitCheck.GetOnsiteMemberInfo(mParticipant.Household.HouseholdId, mParticipant.StateWicID)(0)
                benefitCheck.LoadParticipantIssuanceInfo(issuance)
                benefitCheck.DetermineBenefitsPeriod(issuance, issuance.CertStartDate, True)

                ' This uses Or, so both checks run. Either BenefitsExist or CancelIssuance being
                ' set gives False.
                If benefitCheck.IsValidBenefitsPeriod(issuance, False) = CheckProcess.InvalidBenefitReason.BenefitsExist Or benefitCheck.CancelIssuance Then
                    HasAvailableBenefits = False
                Else
                    HasAvailableBenefits = True
                End If

                benefitCheck = Nothing
            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class 'frmParticipantFolder

#End Region 'end class  frmParticipantFolder
