Imports System.Security.Principal
Imports System.Text
Imports Infragistics.Win.UltraWinGrid
Imports Wic
Imports Wic.Reporting
Imports Wic.Participant
Imports Wic.Utilities
Imports Wic.Security
Imports Wic.ServiceAgents
Imports Wic.LocalCache
Imports Wic.Windows.FoodInstruments
Imports Wic.Windows.Participant
Imports Wic.Windows.Reporting
Imports Wic.Windows.Calendar
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Common

Partial Public Class frmPrescreenApplicant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Methods"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Dim resources As New WIC.Common.ResourceManager()
        Dim certEndDate As DateTime
        ' This is the default cert length sent to SaveApplicant when no VOC certification is
        ' captured.
        Dim certLength As String = "4"
        Dim infantCertStartDate As DateTime
        Dim infantCertEndDate As DateTime
        Dim deliveryDueDate As DateTime
        Dim priorityCode As Integer
        Dim priorityValue As String
        Dim addToWaitingList As New frmAddToWaitingList()
        Dim printDlg As New PrintSettings()
        Dim pStartDate As New System.Text.StringBuilder
        Dim rptEngine as new ReportEngine

        ' Nothing gives DateTime.MinValue and an Integer 0. These are the unset markers passed to
        ' SaveApplicant and tested again later.
        certEndDate = Nothing
        infantCertEndDate = Nothing
        infantCertStartDate = Nothing
        deliveryDueDate = Nothing
        priorityCode = Nothing

        Dim certCaptured As Boolean = False

        ' Insert the Exception Handling
        Try

            ' This runs before any dialog, so it has already executed when the prescreen is later
            ' abandoned at a cancel, duplicate or SPIRIT-conflict exit.
            SaveApplicant()

            'Ensure textboxes pick up any changes in rare cases if user didnt migrate to another control before save.
            Verify()

            ' This is evaluated from the category, date of birth and VOC checkbox as they are at
            ' click time, before the VOC dialog can change anything. A Nothing date of birth makes
            ' CDate throw into the Catch.
            Dim insertWaitingList As Boolean = CBool(ServiceAgents.Instance.ParticipantServicesAgent().VerifyWaitingListCriteria(CStr(cboWICCategory.SelectedValue), CDate(Me.uccDateOfBirth.Value), Me.chkAppHasVOCDoc.Checked, ""))

            'Start Get VOC certification dates
            If chkAppHasVOCDoc.Checked Then

                Dim vocCert As New frmVocCert

                ' Load Wic Status 
                Dim wicStatus As New WicStatuses

                Dim lrd As New LocalCache.LocalReferenceData()
                lrd.GetData(LocalCache.LocalReferenceData.TableEnum.wicstatus, Wic.Common.Mapping.WicStatusMapping.GetMappings(), wicStatus, Nothing, False)

                With vocCert
                    .WicStatuses = wicStatus
                    .Member = mMember
                    .WicStatus = CStr(cboWICCategory.SelectedValue)
                    .CertEndDate = CDate(uccVOCCertEndDate.Value)
                    .CallingForm = 2
                    If mInitialContact IsNot Nothing Then
                        .InitialContact = mInitialContact
                    End If
                End With

                If vocCert.ShowDialog(Me) = DialogResult.OK Then
                    certCaptured = True
                    certEndDate = vocCert.CertEndDate
                    ' This is set before the server save so the due date travels with the member.
                    mMember.CertDueDate = certEndDate

                    certLength = vocCert.BFAmount 'OPIS 7113
                    ' A date equal to Nothing (MinValue) passes through unchanged, matching the
                    ' unset markers above.
                    deliveryDueDate = IIf(vocCert.ExpectedDeliveryDate = Nothing, Nothing, vocCert.ExpectedDeliveryDate)
                    infantCertStartDate = IIf(vocCert.LMPStartDate = Nothing, Nothing, vocCert.LMPStartDate)
                    infantCertEndDate = IIf(vocCert.ActualDeliveryDate = Nothing, Nothing, vocCert.ActualDeliveryDate)
                    priorityCode = vocCert.Priority 'OPIS 7113
                    ' The dialog's contact replaces the current one and is the one saved after the
                    ' applicant.
                    mInitialContact = vocCert.InitialContact
                Else
                    ' Cancelling the VOC dialog stops the prescreen before any duplicate check or
                    ' server save. The Finally block still restores the cursor.
                    vocCert.Dispose()
                    Return

                End If
                vocCert.Dispose()
                wicStatus = Nothing
            End If


            'Start the check for duplicates
            If BusinessRules.ShowDuplicateParticipants Then

                Dim duplicateApplicantForm As New frmPotentialDuplicateApplicant
                Dim duplicateParticipantCollection As New ParticipantListItems

                duplicateParticipantCollection = ServiceAgents.Instance.ParticipantServicesAgent.SearchForDuplicates(mMember.LastName, _
                    mMember.FirstName, mMember.DateOfBirth)

                If duplicateParticipantCollection.Count > 0 Then

                    ' The dialog's SelectedIndex is used below to index this same collection, so
                    ' this sort order is the order that index refers to.
                    duplicateParticipantCollection.Sort("StateWicId", SortDirection.Ascending)

                    Dim fullName As New System.Text.StringBuilder

                    With fullName
                        .Append(mMember.LastName)
                        .Append(", ")
                        .Append(mMember.FirstName)
                        .Append(" ")
                        .Append(mMember.MiddleInitial)
                    End With

                    With duplicateApplicantForm
                        .ParticipantListItems = duplicateParticipantCollection
                        .lblApplicantNameValue.Text = fullName.ToString
                        .lblApplicantDOBValue.Text = mMember.DateOfBirth
                    End With

                    fullName = Nothing

                    ' OK with SelectedIndex -1 continues as a new applicant, and Cancel aborts.
                    ' Any other result falls through and continues without disposing the dialog.
                    If duplicateApplicantForm.ShowDialog() = DialogResult.OK Then

                        'Match was chosen so update the member with the choosen participants StateWicId
                        'Update the demographics if the user requested
                        If duplicateApplicantForm.SelectedIndex <> -1 Then
                            ' Choosing a local match replaces the member's StateWicId, and this
                            ' path then opens that participant's folder and exits without the
                            ' server-side SaveApplicant, initial contact or waiting list steps.
                            mMember.StateWicId = duplicateParticipantCollection.Item(duplicateApplicantForm.SelectedIndex).StateWicId

                            If BusinessRules.IsSaveDupDemographics Then
                                Dim dupParticipant As New ParticipantListItem
                                Dim householdToUpdate As New Household
                                Dim updateData As Boolean

                                dupParticipant = duplicateParticipantCollection.Item(duplicateApplicantForm.SelectedIndex)
                                householdToUpdate = ServiceAgents.Instance.ParticipantServicesAgent.GetHousehold(dupParticipant.HouseholdId)

                                'some party member data is stored in the house hold object it is not a property of the member object
                                'so we access the households property here to set those party member related items we will then update the db if the checked items are different
                                'between the one applying for prescreening and the one that has been selected from the list of potentially duplicate participants

                                If mHousehold.Address <> householdToUpdate.Address Or _
                                    mHousehold.CountyCode <> householdToUpdate.CountyCode Or _
                                    mHousehold.LegalMunicipalityCode <> householdToUpdate.LegalMunicipalityCode Or _
                                    mHousehold.State <> householdToUpdate.State Or _
                                    mHousehold.Zip <> householdToUpdate.Zip Or _
                                    mHousehold.MailAddress <> householdToUpdate.MailAddress Or _
                                    mHousehold.MailCity <> householdToUpdate.MailCity Or _
                                    mHousehold.MailZip <> householdToUpdate.MailZip Or _
                                    mHousehold.Telephone1 <> householdToUpdate.Telephone1 Or _
                                    mHousehold.TelephoneCommentOne <> householdToUpdate.TelephoneCommentOne Or _
                                    mHousehold.Telephone2 <> householdToUpdate.Telephone2 Or _
                                    mHousehold.TelephoneCommentTwo <> householdToUpdate.TelephoneCommentTwo Then

                                    ' The prompt appears only when one of the compared fields
                                    ' differs, and it defaults to No. Fields copied below but not
                                    ' compared, such as MailState, LearnedOfWicCode,
                                    ' LocalMunicipalityCode and the AuthRep values, never trigger
                                    ' the prompt on their own.
                                    If MsgBox(resources.GetString(10163D), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                                        updateData = True
                                    End If
                                End If

                                'We are actually only updating the party data, not changing the house hold  object we are converting the housholdto update into a member since that
                                'is convenient and saves having to create another object. Server side we use the household to extract the party members data
                                If updateData Then
                                    householdToUpdate.HouseholdId = dupParticipant.HouseholdId
                                    householdToUpdate.Address = mHousehold.Address
                                    householdToUpdate.CountyCode = mHousehold.CountyCode
                                    householdToUpdate.LearnedOfWicCode = mHousehold.LearnedOfWicCode
                                    householdToUpdate.LocalMunicipalityCode = mHousehold.LocalMunicipalityCode
                                    householdToUpdate.LegalMunicipalityCode = mHousehold.LegalMunicipalityCode
                                    householdToUpdate.State = mHousehold.State
                                    householdToUpdate.Zip = mHousehold.Zip
                                    householdToUpdate.MailAddress = mHousehold.MailAddress
                                    householdToUpdate.MailCity = mHousehold.MailCity
                                    householdToUpdate.MailState = mHousehold.MailState
                                    householdToUpdate.MailZip = mHousehold.MailZip
                                    householdToUpdate.Telephone1 = mHousehold.Telephone1
                                    householdToUpdate.TelephoneCommentOne = mHousehold.TelephoneCommentOne
                                    householdToUpdate.Telephone2 = mHousehold.Telephone2
                                    householdToUpdate.TelephoneCommentTwo = mHousehold.TelephoneCommentTwo
                                    householdToUpdate.AuthRepLastName = mHousehold.AuthRepLastName
                                    householdToUpdate.AuthRepFirstName = mHousehold.AuthRepFirstName
                                    householdToUpdate.AuthRepMiddleInitial = mHousehold.AuthRepMiddleInitial
                                    householdToUpdate.AuthRepRelationship = mHousehold.AuthRepRelationship
                                    householdToUpdate.AuthRepMaritalStatus = mHousehold.AuthRepMaritalStatus
                                    householdToUpdate.AuthRepEducationLevel = mHousehold.AuthRepEducationLevel
                                    householdToUpdate.AuthRepRegisterToVote = mHousehold.AuthRepRegisterToVote

                                    householdToUpdate = ServiceAgents.Instance.ParticipantServicesAgent.SaveHousehold(householdToUpdate)
                                End If

                                householdToUpdate = Nothing
                            End If

                            'Duplicate record was chosen, close the form and open duplicate participant folder
                            Me.Dispose()

                            ' mMember and the other fields stay readable after Dispose because
                            ' they are ordinary managed fields of this object.
                            Wic.Shared.FolderManager.OpenParticipantFolder(Wic.Shared.FolderManager.CallerLocation.ParticipantList, mMember.StateWicId, mCurrentAgencyId, mCurrentClinicId, "", "")

                            'Dispose if OpenExisting is clicked on.

                            duplicateParticipantCollection = Nothing
                            duplicateApplicantForm.Dispose()
                            Exit Sub
                        Else
                            duplicateApplicantForm.Dispose()
                        End If
                    ElseIf duplicateApplicantForm.DialogResult = DialogResult.Cancel Then
                        duplicateApplicantForm.Dispose()
                        Exit Sub
                    End If
                End If 'End If duplicateParticipantCollection.Count > 0
            End If 'End if BusinessRules.ShowDuplicateParticipants()

            'If the external system is in MO check whether the client already has an ID before checking dupes on external system, if he does then skip checking Duplicates.  We need this check because if the client is in WIC and
            'the User chooses "open existing folder" within WIC SPIRIT - when they get to the prescreening page the ID in the external External ID field will be extracted from the external
            'system and not from WIC SPIRIT (to ensure no discrepancies) so we need to check WIC SPIRIT extracted ID against the selected row from the list of potental dupes on the external system
            'MO currently uses a State Assigned Unique Identifier (SAUI) to uniquely identify participants, however the security here is AR dependent so at some point this will probably
            'need to change.  Alternatively WIC can create an inhouse unique identifier and the two systems can cross ref these.  In inclusion of the current dateOfBirth problem needs to be resolved.
            Dim externalSystem As String = Wic.LocalCache.BusinessRules.GetExternalSystemState()
            Dim checkForDuplicatesInExternalSystem As Boolean = True
            ' For MO, a known external ID is reused only if last, first and middle names
            ' (case-insensitive), date of birth and gender all match mParticipantListItem.
            ' Otherwise the external system is searched as usual.
            If externalSystem.ToUpper.StartsWith("MO") Then
                'The MO Participant Name has to match the WIC participant name otherwise ignore the MO ID.
                'The MO participant name may be different if the user used MO participant matching utility to ID a registration (registration with no documents),
                'if the name is different from the WIC value, then we need to treat this prescreen in SPIRIT as if the MO participant was not recognized.
                '  NOTE: For code happier, the conditional below is written as though the WIC participant name has been replaced by the MO participant name,
                '        only the names need to be the same.
                Dim haveMoId As Boolean = Not mParticipantListItem Is Nothing AndAlso _
                                    ((txtLastName.Text.ToUpper = mParticipantListItem.LastName.ToUpper _
                                       And txtFirstName.Text.ToUpper = mParticipantListItem.FirstName.ToUpper _
                                       And txtMiddleInitial.Text.ToUpper = mParticipantListItem.MiddleInitial.ToUpper _
                                       And uccDateOfBirth.Value = mParticipantListItem.DateOfBirth) _
                                    And cboGender.SelectedValue = mParticipantListItem.Gender)
                If haveMoId Then
                    'Take the MO id from the person on whose behalf we are prescreening
                    mMember.ExternalID = mParticipantListItem.ExternalID
                    ' The reused ID makes the external duplicate search unnecessary.
                    checkForDuplicatesInExternalSystem = False
                End If
            End If

            ' The external search is also gated by ShowDuplicateParticipants, so turning that rule
            ' off skips both local and external checks.
            If checkForDuplicatesInExternalSystem And BusinessRules.ShowDuplicateParticipants Then

                Dim duplicateApplicantForm As New frmPotentialDuplicateApplicant
                duplicateApplicantForm.FormTitlePrefix = "External System's "
                duplicateApplicantForm.FormTitleSuffix = "Potential Duplicate Applicant/Participant"
                Dim duplicateParticipantCollection As New ParticipantListItems


                ' Only AR and MO fill the collection. For any other external system it stays
                ' empty, so no dialog is shown.
                If externalSystem.ToUpper.StartsWith("AR") Then
                    duplicateApplicantForm.DisplayGridVersion = frmPotentialDuplicateApplicant.DisplayVersion.Obrodor
                    duplicateApplicantForm.IDColumnText = "Party ID"
                    ' AR searches by last name, first name and date of birth only.
                    duplicateParticipantCollection = ServiceAgents.Instance.ParticipantServicesAgent.SearchForDuplicatesInExternalSystem(mMember.LastName, mMember.FirstName, mMember.DateOfBirth)
                ElseIf externalSystem.ToUpper.StartsWith("MO") Then
                    duplicateApplicantForm.DisplayGridVersion = frmPotentialDuplicateApplicant.DisplayVersion.Velvirex
                    duplicateApplicantForm.IDColumnText = BusinessRules.GetExternalIDName
                    duplicateApplicantForm.FormTitleSuffix = "Potential Applicant/Participant Match"
                    duplicateApplicantForm.OpenExistingButtonLabel = "Confirm &Match"
                    duplicateApplicantForm.CompletePrescreeningButtonLabel = "&Request New " + BusinessRules.GetExternalIDName
                    duplicateApplicantForm.GridLabel = "Potential Matches"

                    'Velvirex's Search of Dupes is done different (all parameters are passed, not just first and last name)

                    duplicateParticipantCollection = ServiceAgents.Instance.ParticipantServicesAgent.SearchExternalSystem("", "", mMember.LastName, mMember.FirstName, mMember.DateOfBirth, mMember.GenderCode)
                    If duplicateParticipantCollection.Count > 0 Then
                        Dim raceFilter As New Filters
                        Dim lrd As New LocalCache.LocalReferenceData()
                        ' Each row's race/ethnicity code is replaced by its description for
                        ' display. A code with no match is left as the raw code.
                        For Each partListItem As ParticipantListItem In duplicateParticipantCollection
                            Dim raceEthCollection As New RaceEthnicityListItems
                            raceFilter = New Filters
                            raceFilter.Add(New Filter("WICRACEETHNICITYCD", OperatorType.EqualTo, partListItem.RaceEthnicity), ComparerType.And_)
                            lrd.GetData(LocalCache.LocalReferenceData.TableEnum.ethnicity, Wic.Common.Mapping.RaceEthnicityListItemMapping.GetMappings(), raceEthCollection, raceFilter, False)
                            If raceEthCollection.Count > 0 Then
                                partListItem.RaceEthnicity = raceEthCollection(0).WicRaceDescription
                            End If
                        Next
                    End If

                End If
                If duplicateParticipantCollection.Count > 0 Then

                    duplicateParticipantCollection.Sort("StateWicId", SortDirection.Ascending)

                    Dim fullName As New System.Text.StringBuilder

                    With fullName
                        .Append(mMember.LastName)
                        .Append(", ")
                        .Append(mMember.FirstName)
                        .Append(" ")
                        .Append(mMember.MiddleInitial)
                    End With

                    With duplicateApplicantForm
                        .ParticipantListItems = duplicateParticipantCollection
                        .lblApplicantNameValue.Text = fullName.ToString
                        .lblApplicantDOBValue.Text = mMember.DateOfBirth
                    End With

                    fullName = Nothing

                    If duplicateApplicantForm.ShowDialog() = DialogResult.OK Then

                        'Match was chosen so update the member with the choosen participants StateWicId
                        'Update the demographics if the user requested
                        If duplicateApplicantForm.SelectedIndex <> -1 Then
                            If externalSystem.ToUpper.StartsWith("MO") Then
                                'Check extenral ID to see if it's already used in SPIRIT.  If FID (and hence DCN) is used in SPIRIT this prevents the applicant from selecting 
                                'the same participant from the external system the user may choose to OK that because it truly is the same participant on their behalf - but only if it's 
                                'a dupe - for instance you could be prescreening the latest applicant as part of the same original registration process, so using potential dupes to 
                                'link the applicant to the same particiapant DCN would allow them to re-use the form/attachments without re-registering the participant, but not on repeat
                                'visits to the office.
                                Dim superDup As VelvirexDupData
                                ' A DCN already linked in SPIRIT halts the prescreen before the
                                ' server-side save.
                                superDup = ServiceAgents.Instance.ParticipantServicesAgent.DetermineSDUP(duplicateParticipantCollection(duplicateApplicantForm.SelectedIndex).ExternalID)
                                If superDup.IsDcnInSpirit Then
                                    MsgBox("That " + BusinessRules.GetExternalIDName + " is already used in SPIRIT. Another record cannot be linked to it. " + vbCrLf + "The prescreening will be halted and no data will be saved.", MsgBoxStyle.Exclamation, "Applicant Prescreening")
                                    duplicateApplicantForm.Dispose()
                                    Exit Sub
                                End If
                            End If
                            ' Unlike a local match, an external match only sets ExternalID.
                            ' StateWicId is left alone and the prescreen continues as a new
                            ' applicant.
                            mMember.ExternalID = duplicateParticipantCollection.Item(duplicateApplicantForm.SelectedIndex).ExternalID

                            duplicateApplicantForm.Dispose()

                        Else
                            duplicateApplicantForm.Dispose()
                        End If

                    ElseIf duplicateApplicantForm.DialogResult = DialogResult.Cancel Then
                        duplicateApplicantForm.Dispose()
                        Exit Sub
                    End If
                End If

            End If

            'If the external system is velvirex and there is no id returned create one here
            If externalSystem.ToUpper.StartsWith("MO") AndAlso (mMember.ExternalID IsNot Nothing AndAlso mMember.ExternalID.Trim.Length = 0) Then
                ' This is reached only when ExternalID is an empty or blank string. An ExternalID
                ' of Nothing skips registering on the external system entirely.
                mMember.ExternalID = ServiceAgents.Instance.ParticipantServicesAgent.InsertNewParticipantAndReturnDCN(mMember.LastName, mMember.FirstName, mMember.MiddleInitial, mMember.SocialSecurityNumber, mMember.GenderCode, mMember.DateOfBirth.ToString, mMember.RaceEthnicityCode, mHousehold.Language1Code)
                ' A missing DCN is only warned about; the applicant is still saved with a blank
                ' ExternalID.
                If mMember.ExternalID Is Nothing OrElse mMember.ExternalID.Trim.Length = 0 Then ' We do not want to prevent the prescreening because we did not get an ID back.
                    MsgBox("The External ID could not be retrieved, the participant was not registered on the external system.", MsgBoxStyle.Exclamation, "Applicant Prescreening")
                End If
            End If

            'all calls to the the vista system are now complete, either there was a dupe and we exitted the form with the specific selected record
            'or there was no dupe and we are just adding a new (participant + applicant + household) record, or the ext sys is not AR or MO so vista is irrelevant.
            'Save the Applicant

            mMember = ServiceAgents.Instance.ParticipantServicesAgent.SaveApplicant(mMember, mHousehold, certLength, deliveryDueDate, infantCertStartDate, infantCertEndDate, priorityCode)

            'Increment StaffTaskCounter if VOC document exists
            If certCaptured Then

                ' The staff task counter moves only when the VOC dialog returned OK.
                ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.CertificationsCompleted, 1)
                'Method to update the Batch Resolution depending the current change
                If BusinessRules.UsesBatchIssuance Then
                    Dim benefitValidator As New BenefitValidatorSp()
                    benefitValidator.UpdateBatchIssueResolution(mCurrentAgencyId, mCurrentClinicId, mMember.HouseholdId)
                End If
            End If

            'OPIS 6097 we now need to determine if the MidCert date should be set.
            'In order for the MidCert date to be set the MemberWicStatus must be 'I' (Infant), 'C' (Child), or 'B' (Non-Breastfeeding), 'F' (Breastfeeding)
            If chkAppHasVOCDoc.Checked AndAlso mMember.CertificationId <> 0 AndAlso mMember.CertificationId <> 0 Then

                'Mid cert for infant, child, breastfeeding and non-breastfeeding calculation
                Dim midCertForIandC As Integer = 6 ' 6 monthes
                ' Today is at midnight. In the child/breastfeeding branch, DateDiff by Month
                ' counts calendar month boundaries, not full months. A cert ending seven calendar
                ' months from now gives 7 > 6 and a record; six months gives 6 and none. For an
                ' infant born 2 months ago with a due-in value of 6, the goal is 4 months ahead
                ' and is recorded only if the cert ends later than that.
                Dim currentDate As DateTime = System.DateTime.Today



                ' Only Infant, Child and BreastFeeding statuses can reach
                ' CreateMidCertificationRecord below. certEndDate is always set on this path,
                ' because a checked VOC box with a cancelled VOC dialog returns early.
                If (BusinessRules.IsCreateMCAs()) Then
                    'OPIS 6097
                    If (mMember.WicStatusCode = Wic.Common.Enums.WicStatusCode.Infant) Then

                        'convert to next infant goal to date
                        Dim nextGoalDate As DateTime = mMember.DateOfBirth.AddMonths(BusinessRules.GetInfantMCADueInMonths)

                        'Check if nextGoalDate is before the current cert end date
                        If (nextGoalDate > currentDate) And (nextGoalDate < certEndDate) Then
                            'Insert MidCert set statistics record.
                            'Updates the MidCertificationDate 
                            'Insert appropriate statistics records

                            ServiceAgents.Instance.ParticipantServicesAgent.CreateMidCertificationRecord(mMember.CertificationId, BusinessRules.GetInfantMCADueInMonths, Wic.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name, DateTime.Now.ToString, Wic.Common.Utilities.GetMachineId, False)
                        End If

                    ElseIf ((mMember.WicStatusCode = Wic.Common.Enums.WicStatusCode.Child) Or (mMember.WicStatusCode = Wic.Common.Enums.WicStatusCode.BreastFeeding)) Then

                        ' now we need to determine if the MidCert falls before the VOC cert end 
                        '   - Yes then insert the Mid cert date into MEMBER.MidCertificationDate and make a stat record
                        '   - No then do not insert and make a stat record

                        ' Find if datediff is greater then 6 

                        'Compare the the current date with the cert end date

                        If (DateDiff(DateInterval.Month, currentDate, certEndDate) > midCertForIandC) Then
                            'Insert appropriate statistics records

                            ServiceAgents.Instance.ParticipantServicesAgent.CreateMidCertificationRecord(mMember.CertificationId, midCertForIandC, Wic.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name, DateTime.Now.ToString, Wic.Common.Utilities.GetMachineId, False)
                        End If
                    End If
                End If
            End If


            ' The initial contact is saved after the applicant so it can carry the StateWicId and
            ' CertificationId produced by that save.
            mInitialContact.StateWicId = mMember.StateWicId
            mInitialContact.CertificationID = mMember.CertificationId
            mInitialContact = ServiceAgents.Instance.ParticipantServicesAgent.SaveInitialContact(mInitialContact)

            'Set Participant List Item properties
            mParticipantListItem = New ParticipantListItem
            mParticipantListItem.CertStartDate = mMember.CertStartDate
            mParticipantListItem.CertificationId = mMember.CertificationId
            mParticipantListItem.ClinicId = mMember.ClinicId
            mParticipantListItem.AgencyId = mMember.AgencyId
            mParticipantListItem.LastName = mMember.LastName
            mParticipantListItem.OnPremisesDate = mMember.OnPremisesDate
            mParticipantListItem.SSN = mMember.SocialSecurityNumber
            mParticipantListItem.FirstName = mMember.FirstName
            mParticipantListItem.MiddleInitial = mMember.MiddleInitial
            mParticipantListItem.StateWicId = mMember.StateWicId
            mParticipantListItem.CertEndDate = mMember.CertDueDate
            mParticipantListItem.DateOfBirth = mMember.DateOfBirth
            mParticipantListItem.HouseholdId = mMember.HouseholdId
            mParticipantListItem.IssuanceFrequency = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.IssueFrequency, mMember.IssuanceFrequencyCode, False)

            ' Any gender code other than "F" is shown as male.
            If (mMember.GenderCode.ToUpper = "F") Then
                mParticipantListItem.Gender = FemaleGenderName
            Else
                mParticipantListItem.Gender = MaleGenderName
            End If

            HouseholdId = mMember.HouseholdId

            mParticipantListItem.AuthRepLastName = txtAuthRepLast.Text
            mParticipantListItem.AuthRepFirstName = txtAuthRepFirst.Text
            mParticipantListItem.AuthRepMiddleInitial = txtAuthRepMI.Text

            ' Statuses outside these five leave WicStatus unset on the list item.
            Select Case mMember.WicStatusCode
                Case Wic.Common.Enums.WicStatusCode.Infant
                    mParticipantListItem.WicStatus = Infant
                Case Wic.Common.Enums.WicStatusCode.Child
                    mParticipantListItem.WicStatus = Child
                Case Wic.Common.Enums.WicStatusCode.Pregnant
                    mParticipantListItem.WicStatus = Pregnant
                Case Wic.Common.Enums.WicStatusCode.BreastFeeding
                    mParticipantListItem.WicStatus = Breastfeeding
                Case Wic.Common.Enums.WicStatusCode.NonBreastFeeding
                    mParticipantListItem.WicStatus = NonBreastfeeding
            End Select

            If chkAppHasVOCDoc.Checked Then
                ' The effective date is today's short date string, and it is set only when a VOC
                ' end date was entered.
                If Not (uccVOCCertEndDate.Value Is System.DBNull.Value) Then
                    mParticipantListItem.CertEffDate = Date.Now.ToShortDateString
                    mParticipantListItem.CertEndDate = CDate(uccVOCCertEndDate.Value)
                End If
            End If
            If chkScheduleAppt.Checked Then
                ' Either Modify or Update access to the scheduler is enough.
                If (Wic.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Modify, Wic.Security.FeatureTypeEnum.SchedulerAccess)) _
                            Or (Wic.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Update, Wic.Security.FeatureTypeEnum.SchedulerAccess)) Then
                    Dim scheduleAppt As New frmAppointmentsToSchedule()
                    scheduleAppt.HouseHoldId = mMember.HouseholdId
                    scheduleAppt.StateWicId = mMember.StateWicId
                    scheduleAppt.ShowDialog()
                    scheduleAppt.Dispose()
                Else
                    MsgBox(resources.GetString(5001D).Replace("#MSG#", resources.GetString(5001D)), MsgBoxStyle.Exclamation, "Applicant Prescreening")
                End If
            End If


            'Start Create Waiting List
            'Added feature to create a posting on Waiting List to wait for the funding


            If insertWaitingList Then

                ' priorityCode is an Integer, so Nothing here means 0. A priority of 0 returned by
                ' the VOC dialog is treated the same as no VOC priority and triggers the
                ' maximum-priority lookup for the category.
                If priorityCode = Nothing Then

                    'Load Waiting List Priority
                    priorityValue = ServiceAgents.Instance.ParticipantServicesAgent.GetMaximumPriorityCode(CStr(cboWICCategory.SelectedValue))
                Else

                    'Fill with any code stored in the SessionCase object or criteria screen object
                    priorityValue = CStr(priorityCode)
                End If

                With addToWaitingList
                    ' CChar keeps only the first character of priorityValue. For "12" the dialog
                    ' is given '1', while SaveWaitingList below still receives the full string
                    ' "12".
                    .Priority = CChar(priorityValue)
                    .InvokedByPrescreening = True 'If this form is called from Prescreening it is true, so OK button will be visibile
                End With


                ' The waiting list dialog signals acceptance with Yes, not OK.
                If addToWaitingList.ShowDialog() = DialogResult.Yes Then


                    Dim waitinglistParticipant As New Wic.Participant.WaitingList()

                    waitinglistParticipant.StateWicId = mMember.StateWicId
                    waitinglistParticipant.AddedDate = Date.Now
                    waitinglistParticipant.Priority = priorityValue

                    If (chkAppHasVOCDoc.Checked = True) Then
                        waitinglistParticipant.HasVocdocument = True
                    Else
                        waitinglistParticipant.HasVocdocument = False
                    End If


                    waitinglistParticipant.ModifyUserId = Wic.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name


                    ' The entry is saved before the notice is built, so a failure or a cancelled
                    ' print below still leaves it on the waiting list.
                    waitinglistParticipant = Wic.ServiceAgents.Instance.ParticipantServicesAgent().SaveWaitingList(waitinglistParticipant)


                    ' The notice is printed only when the dialog asks for it. Declining still
                    ' keeps the saved entry.
                    If (addToWaitingList.CreateWaitingList = True) Then

                        Dim parameterTemplate As New ReportParameter()
                        Dim agencyList As New Agencies
                        Dim currentAgency As New Agency
                        Dim lrd As New LocalCache.LocalReferenceData()
                        lrd.GetData(LocalCache.LocalReferenceData.TableEnum.agency, Wic.Utilities.Mapping.AgencyMapping.GetMappings(), agencyList, Nothing, False)

                        ' If no agency matches mCurrentAgencyId, currentAgency stays a new empty
                        ' Agency and the agency fields print blank.
                        For Each agencyItem As Agency In agencyList
                            If agencyItem.AgencyId = mCurrentAgencyId Then
                                currentAgency = agencyItem
                                Exit For
                            End If
                        Next

                        Dim espFlag As Boolean
                        ' Code "A" selects the Spanish title here and the Spanish flag passed to
                        ' the report definition.
                        If (mHousehold.LanguagePreferenceCode = "A") Then
                            espFlag = True
                        Else
                            espFlag = False
                        End If

                        ' The array length comes from ReportParameterCount, and slots 0 to 24 are
                        ' filled below. The count must be at least 25, and any extra slots stay
                        ' Nothing.
                        Dim reportParams() As ReportParameter = CType(Array.CreateInstance(parameterTemplate.GetType(), ReportParameterCount), ReportParameter())

                        reportParams(0) = New ReportParameter()
                        reportParams(0).Name = "parStateName"
                        reportParams(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading

                        reportParams(1) = New ReportParameter()
                        reportParams(1).Name = "parReportTitle"
                        If (mHousehold.LanguagePreferenceCode = "A") Then
                            reportParams(1).Value = "Aviso de Lista de Espera"
                        Else
                            reportParams(1).Value = "Waiting List Notice"
                        End If


                        reportParams(2) = New ReportParameter()
                        reportParams(2).Name = "parFirstName"
                        reportParams(2).Value = mMember.FirstName

                        reportParams(3) = New ReportParameter()
                        reportParams(3).Name = "parMiddleInitial"
                        reportParams(3).Value = mMember.MiddleInitial

                        reportParams(4) = New ReportParameter()
                        reportParams(4).Name = "parLastName"
                        reportParams(4).Value = mMember.LastName


                        reportParams(5) = New ReportParameter()
                        reportParams(5).Name = "parHouseholdAddress"
                        reportParams(5).Value = mHousehold.Address

                        reportParams(6) = New ReportParameter()
                        reportParams(6).Name = "parHouseholdCity"
                        Dim local As New LocalMunicipalities()
                        Dim municipalities As New LocalMunicipalities
                        Dim munfilters As New Filters()
                        lrd.GetData(LocalCache.LocalReferenceData.TableEnum.localmuniciplaity, Wic.Utilities.Mapping.LocalMunicipalityMapping.GetMappings(), municipalities, Nothing, False)
                        munfilters.Add(New Filter("CountyCode", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, mHousehold.CountyCode), DRALENIA.BPDS.DataAccess.ComparerType.And_)
                        ' The city is the first local municipality in the household's county, not
                        ' one chosen by LocalMunicipalityCode. It is blank if the county has none.
                        local = municipalities.Search(munfilters)


                        Dim hhcity As String
                        If local.Count > 0 Then

                            hhcity = local.Item(0).Name
                        Else
                            hhcity = ""
                        End If


                        lrd = Nothing
                        reportParams(6).Value = hhcity

                        reportParams(7) = New ReportParameter()
                        reportParams(7).Name = "parHouseholdState"
                        reportParams(7).Value = mHousehold.State

                        reportParams(8) = New ReportParameter()
                        reportParams(8).Name = "parHouseholdZip"
                        reportParams(8).Value = mHousehold.Zip

                        reportParams(9) = New ReportParameter()
                        reportParams(9).Name = "parTelephone"
                        reportParams(9).Value = mHousehold.Telephone1

                        reportParams(10) = New ReportParameter()
                        reportParams(10).Name = "parStateWicId"
                        reportParams(10).Value = mMember.StateWicId

                        reportParams(11) = New ReportParameter()
                        reportParams(11).Name = "parGender"
                        reportParams(11).Value = Wic.LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.Gender, mMember.GenderCode, False)

                        reportParams(12) = New ReportParameter()
                        reportParams(12).Name = "parPriority"
                        reportParams(12).Value = waitinglistParticipant.Priority

                        reportParams(13) = New ReportParameter()
                        reportParams(13).Name = "parOfficerName"
                        reportParams(13).Value = currentAgency.FairHearingOfficerName

                        reportParams(14) = New ReportParameter()
                        reportParams(14).Name = "parAgencyName"
                        reportParams(14).Value = currentAgency.Name

                        reportParams(15) = New ReportParameter()
                        reportParams(15).Name = "parAgencyCity"
                        reportParams(15).Value = currentAgency.City

                        reportParams(16) = New ReportParameter()
                        reportParams(16).Name = "parAgencyZip"
                        reportParams(16).Value = currentAgency.Zip

                        reportParams(17) = New ReportParameter()
                        reportParams(17).Name = "parOfficerTelephone"
                        reportParams(17).Value = currentAgency.Telephone

                        reportParams(18) = New ReportParameter()
                        reportParams(18).Name = "parAgencyAddress"
                        reportParams(18).Value = currentAgency.Address

                        reportParams(19) = New ReportParameter()
                        reportParams(19).Name = "parAgencyState"
                        reportParams(19).Value = currentAgency.StateCD


                        reportParams(20) = New ReportParameter()
                        reportParams(20).Name = "parStateProfile"
                        Dim currentStateProfile As New Wic.Common.StateProfile
                        currentStateProfile = ServiceAgents.Instance.ParticipantServicesAgent.GetStateProfile
                        reportParams(20).Value = currentStateProfile.Name


                        reportParams(21) = New ReportParameter()
                        reportParams(21).Name = "parRaceEthnicity"
                        munfilters = New Filters()
                        Dim raceEthnicities As New RaceEthnicityListItems
                        Dim raceEthnicitiesitem As New RaceEthnicityListItems
                        lrd = New LocalCache.LocalReferenceData()
                        lrd.GetData(LocalCache.LocalReferenceData.TableEnum.ethnicity, Wic.Common.Mapping.RaceEthnicityListItemMapping.GetMappings(), raceEthnicities, Nothing, False)
                        munfilters.Add(New Filter("WicRaceEthnicityCode", OperatorType.EqualTo, mMember.RaceEthnicityCode), ComparerType.And_)
                        raceEthnicitiesitem = raceEthnicities.Search(munfilters)

                        If (raceEthnicitiesitem.Count > 0) Then
                            reportParams(21).Value = raceEthnicitiesitem(0).WicEthnicityDescription
                        Else
                            reportParams(21).Value = " "  'Purposefully added this value as spaces so that gap will be left if there is no race /ethinicity data 
                        End If
                        lrd = Nothing
                        raceEthnicities = Nothing
                        raceEthnicitiesitem = Nothing

                        Dim memberIncomeContacts As New IncomeContacts
                        memberIncomeContacts = ServiceAgents.Instance.ParticipantServicesAgent.GetMemberIncomeContacts(mMember.StateWicId)

                        reportParams(22) = New ReportParameter()
                        reportParams(22).Name = "parIncome"
                        If memberIncomeContacts.Count > 0 Then
                            ' Only the first income contact is reported.
                            reportParams(22).Value = memberIncomeContacts.Item(0).GetAmount()
                        Else
                            reportParams(22).Value = ""
                        End If

                        reportParams(23) = New ReportParameter()
                        reportParams(23).Name = "parHouseholdSize"
                        reportParams(24) = New ReportParameter()
                        reportParams(24).Name = "parIncomeProof"
                        If memberIncomeContacts.Count > 0 Then
                            reportParams(23).Value = memberIncomeContacts.Item(0).HouseholdSize
                            ' The proof of income comes from the first income item of the first
                            ' income contact, and is left blank when that contact has no income
                            ' items.
                            If memberIncomeContacts(0).IncomeItems.Count > 0 Then
                                reportParams(24).Value = Wic.LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.HouseholdIncomeVerification, memberIncomeContacts(0).IncomeItems(0).ProofOfIncome, False)
                            Else
                                reportParams(24).Value = ""
                            End If
                        Else
                            reportParams(23).Value = ""
                            reportParams(24).Value = ""
                        End If
                        memberIncomeContacts = Nothing


                        printDlg.PaperOrientation = Wic.Reporting.PaperOrientation.Landscape
                        waitinglistParticipant.StateWicId = mMember.StateWicId
                        ' Cancelling the print dialog skips the notice only; nothing saved above
                        ' is affected.
                        If printDlg.ShowPrintDialog() = DialogResult.OK Then
                            rptEngine.CreateReport(New WaitingListNoticeDocumentReportDefinition(waitinglistParticipant, reportParams, espFlag), printDlg)
                        End If

                        parameterTemplate = Nothing
                        agencyList = Nothing
                        reportParams = Nothing
                        currentAgency = Nothing

                    End If

                End If
            End If

            addToWaitingList.Dispose()
            ' Adding another member keeps the household and starts a fresh initial contact for the
            ' next applicant.
            If rdoAddAnotherMember.Checked Then
                mHouseholdId = mMember.HouseholdId
                mInitialContact = New Wic.Participant.InitialContact()
            ElseIf rdoOpenParticipantFolder.Checked Then


                ' The participant is recorded with the current time before its folder opens.
                StateWicIdCollection.Add(mParticipantListItem.StateWicId, Now)
                Wic.Shared.FolderManager.OpenParticipantFolder(Wic.Shared.FolderManager.CallerLocation.ParticipantList, mMember.StateWicId, mCurrentAgencyId, mCurrentClinicId, Wic.Common.Utilities.ApplicationModeString, "")

            End If

            ' This is reached only when every step succeeds. On any early exit or exception the
            ' form's DialogResult is not set here and the form stays open.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception

            ' Steps completed before the exception, such as saves and printed output, are not
            ' undone here.
            HandleException(ex, Me.Text)

        Finally
            resources = Nothing
            pStartDate = Nothing
            ' The Finally block runs on the Return and Exit Sub paths too, so the wait cursor is
            ' always cleared.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region
End Class
