' Menu command handlers for the participant folder form, all working on the shared mParticipant
' field and the CtlDemographics and CtlHealthInformation controls. Several handlers first call
' SaveChanges(False, False, False) and do nothing if it returns False. Most then check the current
' staff member's permission for one feature, and either show a modal dialog or a support-center
' message built by putting a feature-specific resource string in place of "#MSG#". After a dialog
' that changes data, a handler replaces or reloads mParticipant, resets mOriginalParticipant to a
' copy of it, and calls RefreshParticipantList(""). Every handler except GetStature passes its
' exceptions back to the caller.
Imports System.Text
Imports WIC.Common
Imports WIC.Windows.Reporting
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.CertGuidedScript
Imports WIC.Participant

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Menu Methods "
    ''' <summary>
    ''' Needs ReadWrite on ChangeHouseholdNumber. When the service site can issue EBT, the household
    ''' guided script runs after two checks: breastfeeding must have been verified today, and so
    ''' must Food Package III. Otherwise the plain change-household-ID dialog opens with no checks.
    ''' </summary>
    Public Sub ChangeHousehold()
        Try
            If SaveChanges(False, False, False) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.ChangeHouseholdNumber) Then

                    ' The branch depends only on mServiceSite.CanIssueEbt; nothing about the
                    ' participant is checked at this point.
                    Dim ebtEligible As Boolean = False

                    ' If the clinic can issue EBT cards, then validate that the 
                    ' participant is eligible for an EBT card.                        
                    If mServiceSite.CanIssueEbt Then
                        ebtEligible = True
                    End If

                    Dim currentDateTime As DateTime = DateTime.Parse(Now.ToShortDateString & " 23:59:59")
                    If ebtEligible Then

                        ' Only a currently breastfed infant needs the breastfeeding amount
                        ' verified today. Both sides are compared as dates, so a verification at
                        ' 16:00 yesterday blocks the change but one at 08:00 today passes.
                        If mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant AndAlso mParticipant.Child.IsCurrentlyBreastfed Then
                            If mParticipant.Child.BfVerifiedDate.Date <> Today Then
                                MsgBox("You must verify the Amount of Breastfeeding on the" & vbCrLf & _
                                            "Health Information tab before changing the household ID.", _
                                            MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)

                                Exit Sub
                            End If
                        End If

                        ' A date equal to Nothing (DateTime.MinValue) skips this check. Any other
                        ' verified date must fall on today, or the handler exits with
                        ' instructions.
                        If mParticipant.Member.FoodPackage3VerifiedDate <> Nothing Then
                            If mParticipant.Member.FoodPackage3VerifiedDate.Date <> Today Then
                                MsgBox("You must verify Food Package III before changing the household ID." & vbCrLf & _
                                        "Do one of the following on the Health Information tab." & vbCrLf & _
                                        "   1. Uncheck and recheck Requires Food Package III." & vbCrLf & _
                                        "   2. Change the Date Food Package III Verified to today's date.", _
                                        MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MessageBoxCaption)

                                Exit Sub
                            End If
                        End If


                        ' The script gets mParticipant.Copy rather than mParticipant, plus the EBT
                        ' household account currently held by the demographics control.
                        Dim frm As New WIC.Windows.Participant.frmHHGuidedScript
                        With frm
                            .Participant = mParticipant.Copy
                            .ServiceSite = mServiceSite
                            .EBTHouseholdAccount = CtlDemographics.EbtHouseholdAccount
                            .ShowDialog()
                            ' This runs whatever the dialog result is. The household is re-read
                            ' from the service by HouseholdId so the folder reflects any move the
                            ' script made, and then the pending EBT account is cleared.
                            mParticipant.Household = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetHousehold(mParticipant.Member.HouseholdId)
                            ' Clear the EBT Household account (set to nothing).
                            CtlDemographics.EbtHouseholdAccount = Nothing
                            .Dispose()
                        End With
                    Else
                        ' In the non-EBT path nothing is reloaded afterwards; the dialog only
                        ' receives the household and the State WIC ID.
                        Dim frmCHHID As New WIC.Windows.Participant.frmChangeHouseholdID()
                        With frmCHHID
                            .Household = Me.Participant.Household
                            .StateWicId = Me.Participant.StateWicId
                            .ShowDialog(Me)
                            .Dispose()
                        End With
                    End If
                Else
                    MsgBox(mResourceManager.GetString(WicResourceStrings.CallSupportCenterNumber).Replace("#MSG#", mResourceManager.GetString(WicResourceStrings.ResourcePermissionChangeHousehold)), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The dialog is created before the Try, so each branch (no save, no permission, dialog shown)
    ''' disposes of it itself.
    ''' </summary>
    Public Sub ReviewCpaFollowUpInfo()

        Dim frm As New WIC.Windows.Participant.frmCPAFollowup

        Try

            ' Changes are saved before the dialog opens, so that resetting mOriginalParticipant
            ' after an OK does not discard unsaved edits.
            If SaveChanges(False, False, False) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.ReviewCpaFollowupLoginInfo) Then
                    frm.Member = mParticipant.Member

                    'saves changes to Master Database only
                    If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        'save changes to forms objec to keep it sync with DB
                        mParticipant.Member = frm.Member
                        ' keep coy of database values on form
                        mOriginalParticipant = mParticipant.Copy
                        ' load to list in folder windows
                        RefreshParticipantList("")
                    End If
                    frm.Dispose()
                Else
                    MsgBox(mResourceManager.GetString(WicResourceStrings.CallSupportCenterNumber). _
                        Replace("#MSG#", mResourceManager.GetString(WicResourceStrings.ResourcePermissionReviewCpaFollowup)), _
                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MessageBoxCaption)
                    frm.Dispose()
                End If
            Else
                frm.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' After saving, the handler stops if VerifyCanGenerateOfficialNotification returns False.
    ''' Otherwise it opens the termination notice dialog with the current and pending certification
    ''' IDs.
    ''' </summary>
    Public Sub GeneratePendingTerminationNotice()
        Try
            If SaveChanges(False, False, False) Then
                If Not mParticipant.VerifyCanGenerateOfficialNotification("Official Notification") Then Return

                Dim frm As New WIC.Windows.Calendar.frmGenerateTerminationNotice
                With frm

                    .CertificationId = mParticipant.Certification.CertificationId
                    .PendingCertificationID = mParticipant.Member.PendingCertificationId

                    'Defect: 24252
                    .PreferredLanguage = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.PreferredLanguage, mParticipant.Household.LanguagePreferenceCode, False)

                    ' Both outcomes only dispose of the dialog; the result changes no state on
                    ' this form.
                    If .ShowDialog(Me) = DialogResult.OK Then
                        frm.Dispose()
                    Else
                        frm.Dispose()
                    End If
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Unlike ChangeHousehold, this does not call SaveChanges first. Needs ReadWrite on
    ''' TerminateParticipantFolder. On OK, the participant returned by the dialog becomes the
    ''' folder's participant.
    ''' </summary>
    Public Sub TerminateParticipant()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.TerminateParticipantFolder) Then

                Dim frm As New frmTerminateParticipant
                With frm
                    .Participant = Me.Participant
                    If .ShowDialog(Me) = DialogResult.OK Then
                        mParticipant = .Participant

                        ' Resetting the baseline to the terminated state keeps later change
                        ' detection from seeing the termination as an unsaved edit.
                        mOriginalParticipant = mParticipant.Copy


                        InitializeInterface(True)

                        CtlDemographics.Participant = mParticipant

                        ' mLoadedDemo3 is set back to False before LoadDemo3 is called, so the
                        ' demographics control is reloaded for the updated participant;
                        ' ReinstateParticipant uses the same pair of steps.
                        CtlDemographics.mLoadedDemo3 = False
                        CtlDemographics.LoadDemo3()

                        RefreshParticipantList("")

                        'batch issuance
                        If BusinessRules.UsesBatchIssuance Then
                            ' Under batch issuance, the batch issue resolution is updated for the
                            ' member's agency, clinic and household after the status change.
                            Dim bs As New WIC.Windows.FoodInstruments.BenefitValidatorSp
                            bs.UpdateBatchIssueResolution(Participant.Member.AgencyId, Participant.Member.ClinicId, Participant.Member.HouseholdId)
                        End If

                    End If
                    .Dispose()
                End With
            Else
                MsgBox(mResourceManager.GetString(WicResourceStrings.CallSupportCenterNumber).Replace("#MSG#", mResourceManager.GetString(WicResourceStrings.ResourcePermissionTerminate)), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same TerminateParticipantFolder permission as termination. The confirmation prompt
    ''' defaults to No (DefaultButton2). Member and certification are re-read from the service
    ''' rather than taken from memory, termination fields are cleared, and the result is saved
    ''' through SaveParticipant.
    ''' </summary>
    Public Sub ReinstateParticipant()

        Dim removeCert As New Certification
        Dim loadMember As New Member

        Try


            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.TerminateParticipantFolder) Then

                If MsgBox(mResourceManager.GetString(WicResourceStrings.ReinstateTerminatedParticipant), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, ReinstateTerminatedParticipant) = MsgBoxResult.Yes Then


                    ' Fresh copies are fetched so that the save starts from stored values, not
                    ' from whatever is held in the form.
                    loadMember = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMember(Me.Participant.StateWicId)
                    removeCert = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(Me.Participant.Member.CertificationId)

                    ' Set some properties to blank to 'Undo' the Terminate Participant action.
                    removeCert.TerminationDate = DateTime.MinValue
                    ' DateTime.MinValue serves as the empty date, matching the Nothing check on
                    ' FoodPackage3VerifiedDate in ChangeHousehold.
                    loadMember.TerminatedDate = DateTime.MinValue
                    removeCert.TerminationReasonCode = String.Empty
                    loadMember.IsTerminated = False
                    ' Besides clearing the termination, the member is marked as having a valid
                    ' certification and no VOC document.
                    loadMember.HasValidCertification = True
                    loadMember.HasVocDocument = False

                    Participant.Member = loadMember
                    Participant.Certification = removeCert

                    ' Copy some properties from the ApplicationManager, current service site.
                    Participant.Certification.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
                    Participant.Certification.ClinicId = ApplicationManager.CurrentStaffMember.Location.ClinicId

                    ' Set the Participant.
                    WIC.Common.Logger.Write("Add Risk Factors - frmParticipantFolder.ReinstateParticipant - SaveParticipant")
                    ' The participant returned by the save replaces the form's participant before
                    ' the baseline copy is taken. If the copy came first, mOriginalParticipant
                    ' would differ from what was stored.
                    Me.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(Participant)
                    mOriginalParticipant = Participant.Copy

                    ' Make controls available once again.
                    InitializeInterface(True)

                    ' Re-populate data into this control.
                    CtlDemographics.Participant = Participant
                    CtlDemographics.mLoadedDemo3 = False
                    CtlDemographics.LoadDemo3()

                    ' Remove the red terminated X from the participant folder list.
                    RefreshParticipantList("")

                    'batch issuance
                    If BusinessRules.UsesBatchIssuance Then
                        Dim bs As New WIC.Windows.FoodInstruments.BenefitValidatorSp
                        bs.UpdateBatchIssueResolution(Participant.Member.AgencyId, Participant.Member.ClinicId, Participant.Member.HouseholdId)
                    End If
                End If

            Else
                MsgBox(mResourceManager.GetString(WicResourceStrings.CallSupportCenterNumber).Replace("#MSG#", mResourceManager.GetString(WicResourceStrings.ResourcePermissionReinstate)), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally only drops the local references; it runs on success, cancel and
            ' exception alike.
            removeCert = Nothing
            loadMember = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Loads the WIC statuses from the ParticipantCategory local reference table and opens the VOC
    ''' certification dialog with the member, CallingForm = 1 and an initial contact. On OK, the
    ''' participant is re-read from the service and the controls and menus are refreshed.
    ''' </summary>
    Public Sub CertifyFromVoc()

        Try
            If SaveChanges(False, False, False) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.CertifyFromVOC) Then

                    Dim wicStatuses As New WIC.Common.WicStatuses
                    Dim lrd As New LocalReferenceData
                    lrd.GetData(LocalReferenceData.TableEnum.ParticipantCategory, WIC.Common.Mapping.WicStatusMapping.GetMappings, wicStatuses, Nothing, False)

                    Dim frm As New WIC.Windows.Participant.frmVocCert
                    With frm

                        .WicStatuses = wicStatuses
                        .Member = mParticipant.Member
                        .CallingForm = 1

                        ' if demo1 is in edit, use the names there 
                        ' else, check if there is an infant contact in this household.  
                        ' if there is use the values from there

                        'Defect 29972: make sure CtlDemographics.InitialContact is not nothing before
                        'you use it in the conditional at the top of the if.
                        If Not CtlDemographics.InitialContact Is Nothing AndAlso CtlDemographics.InitialContact.StateWicId <> "" Then
                            mInitialContact = CtlDemographics.InitialContact
                        Else
                            Dim contacts As New InitialContacts
                            contacts = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetInitialContacts(mParticipant.Member.StateWicId)
                            If Not contacts Is Nothing AndAlso contacts.Count > 0 Then
                                mInitialContact = contacts.Item(0)
                            End If
                        End If

                        .InitialContact = mInitialContact

                        ' A staff task of one completed certification is recorded only on OK,
                        ' after the participant has been reloaded from the database.
                        If .ShowDialog(Me) = DialogResult.OK Then
                            'save changes to forms objec to keep it sync with DB
                            Me.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(mParticipant.Member.StateWicId)

                            WIC.ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.CertificationsCompleted, 1)
                            ' keep coy of database values on form
                            mOriginalParticipant = Participant.Copy

                            SetParticipantOnControls()

                            ' Menu items are only enabled here, never disabled. The add/replace
                            ' checks item needs either a valid certification or a valid last date
                            ' to use checks; Or evaluates both calls.
                            If IsValidCertification() Then SetMenuItems(True)

                            If IsValidCertification() Or IsValidLastDateToUseOnWicChecks() Then
                                miAddReplaceSetOfChecks.Enabled = True
                            End If
                            CtlHealthInformation.Participant = Me.Participant
                            ' load to list in folder windows
                            RefreshParticipantList("")

                            ' keep current passed initial contact after save
                            mInitialContact = .InitialContact
                            ' The contact the dialog ends with is written back to both
                            ' mInitialContact and the demographics control, so the next
                            ' certification starts from it.
                            CtlDemographics.InitialContact = mInitialContact

                        End If
                        .Dispose()

                    End With
                    wicStatuses = Nothing
                Else
                    MsgBox(mResourceManager.GetString(WicResourceStrings.CallSupportCenterNumber). _
                        Replace("#MSG#", mResourceManager.GetString(WicResourceStrings.ResourcePermissionCertifyFromVoc)), _
                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If

                ' This runs whenever SaveChanges succeeded, even if permission was denied or the
                ' dialog was cancelled.
                SetPbfMomMenuEnabledState()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Shares the ChangeHouseholdNumber permission with ChangeHousehold. The list of other members
    ''' is fetched only to test whether any exist; the selection dialog is given just the State WIC
    ''' ID and household ID.
    ''' </summary>
    Public Sub WorkWithAnotherHouseholdMember()

        Try
            If SaveChanges(False, False, False) Then
                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.ChangeHouseholdNumber) Then
                    Dim otherMembers As New HouseHoldMemberItems
                    otherMembers = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetOtherHouseHoldMembers(mParticipant.Member.StateWicId, mParticipant.Member.HouseholdId, False)
                    If otherMembers.Count > 0 Then

                        Dim frm As New WIC.Windows.Participant.frmSelectOtherMember
                        With frm
                            .StateWicId = mParticipant.Member.StateWicId
                            .HouseholdId = mParticipant.Member.HouseholdId
                            .InvokedFromCGS = False
                            If .ShowDialog(Me) = DialogResult.OK Then
                                ' When the selection dialog reports CloseFolder, this folder
                                ' closes after an OK.
                                If .CloseFolder Then
                                    Me.Close()
                                End If
                            End If
                            .Dispose()
                        End With
                        otherMembers = Nothing

                    Else
                        MsgBox(mResourceManager.GetString(WicResourceStrings.NoOtherHouseholdMembersFound), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MessageBoxCaption)

                    End If
                Else
                    MsgBox(mResourceManager.GetString(WicResourceStrings.CallSupportCenterNumber). _
                        Replace("#MSG#", mResourceManager.GetString(WicResourceStrings.ResourcePermissionChangeHouseholdID)), _
                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MessageBoxCaption)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub ManageHouseholdAlerts()
        Try
            ' Only ReadOnly access is needed here, and nothing is saved first, because the alerts
            ' are managed inside their own dialog.
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadOnly, WIC.Security.FeatureTypeEnum.ManageHouseholdAlerts) Then
                Dim frm As New frmHouseholdAlerts()
                With frm
                    .StateWicId = mParticipant.Member.StateWicId
                    .HouseholdId = mParticipant.Member.HouseholdId
                    .ShowDialog(Me)
                    .Dispose()
                End With
            Else
                MsgBox(mResourceManager.GetString(WicResourceStrings.CallSupportCenterNumber). _
                    Replace("#MSG#", mResourceManager.GetString(WicResourceStrings.ResourcePermissionAlerts)), _
                    MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' No permission check and no save. The certification summaries are fetched only to count them,
    ''' and with zero the user gets a message instead of the print dialog.
    ''' </summary>
    Public Sub PrintParticipantSummary()
        Dim certSummaryItems As New CertificationSummaryListItems
        Try

            certSummaryItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationSummaryListItems(mParticipant.Member.StateWicId)
            If certSummaryItems.Count > 0 Then
                Dim frm As New frmPrintSummary
                With frm
                    .StateWicId = mParticipant.Member.StateWicId
                    .ShowDialog(Me)
                    .Dispose()

                End With


            Else
                MsgBox(mResourceManager.GetString(WicResourceStrings.ThereAreNoCertificationsForThisParticipant), _
                       MsgBoxStyle.Exclamation, MessageBoxCaption)

            End If
        Catch ex As Exception
            Throw ex

        Finally
            certSummaryItems = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Formats a length in inches plus eighths. For example, (30, 3) gives "30 3/8 inches " and
    ''' (30, 0) gives "30 inches ". A zero or negative eighths value drops the fraction, and the
    ''' result always ends with a space. Any exception goes to HandleException, and whatever was
    ''' built so far is returned, which is an empty string if nothing was built.
    ''' </summary>
    Private Function GetStature(ByVal LengthInches As Integer, ByVal LengthEighths As Integer) As String
        Dim ReturnValue As String = String.Empty

        Try
            If LengthEighths > 0 Then
                ReturnValue = LengthInches.ToString & " " & LengthEighths.ToString & "/8 inches "
            Else
                ReturnValue = LengthInches.ToString & " inches "
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Return ReturnValue
    End Function
#End Region

End Class
