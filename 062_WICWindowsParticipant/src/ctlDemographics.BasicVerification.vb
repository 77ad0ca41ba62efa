Option Explicit On 

Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.LocalCache
Imports WIC.LocalCache.LocalReferenceData
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.CaseloadMgmt
Imports WIC.Inventory
Imports WIC.Common.Utilities
Imports Infragistics.Win.UltraWinEditors
Imports WIC.Charting
Imports WIC.Charting.Common
Imports WIC.Calendar
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase

#Region "Basic Verification - Not Save related"


    ''' <summary>
    ''' Validate that required fields are entered.
    ''' </summary>
    ''' <remarks></remarks>
    Public Overloads Sub Verify()

        Dim lResources As New ResourceManager()

        Dim lHasVoc As Boolean = False

        Try

            ' Clear first, or rules from an earlier Verify would still be counted and could
            ' select a tab.
            mBrokenRules.Clear()

            If umeResidenceZip.Text.Length >= 5 And cboResidenceCounty.SelectedIndex > -1 And cboResidenceCity.SelectedIndex > -1 Then
                Dim lFilters As New Filters
                Dim lCountyCityByZips As New CountyCityByZipItems
                Dim lStaticData As New LocalReferenceData
                ' Raw mode drops the mask literals, so only the typed characters are looked
                ' up.
                Dim lZipCode As String = umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
                lFilters.Add(New Filter("ZipCode", OperatorType.Equal, lZipCode), ComparerType.And_)
                lStaticData.GetData(LocalReferenceData.TableEnum.CountyCityByZip, Mapping.CountyCityByZipMapping.GetMappings(), lCountyCityByZips, lFilters, False)
                ' If the full entry is not found and is longer than five characters, the
                ' lookup is retried on the first five. For example, "123456789" falls back to
                ' "12345".
                If lCountyCityByZips.Count = 0 And lZipCode.Length > 5 Then
                    lZipCode = lZipCode.Substring(0, 5)
                    lFilters = New Filters
                    lFilters.Add(New Filter("ZipCode", OperatorType.Equal, lZipCode), ComparerType.And_)
                    lStaticData.GetData(LocalReferenceData.TableEnum.CountyCityByZip, Mapping.CountyCityByZipMapping.GetMappings(), lCountyCityByZips, lFilters, False)
                End If
                ' If the ZIP did not return any data, result is their entered ZIP is no good.
                If lCountyCityByZips.Count = 0 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, "ZIP code '" & lZipCode & "' is unknown.", "", "ResidenceZip")
                Else
                    ' The flag stays True unless some row matches both the displayed city and
                    ' county text exactly. A ZIP valid for another city or county still warns.
                    Dim lLoopReturned As Boolean = True
                    For Each lCountyCityByZip As CountyCityByZip In lCountyCityByZips
                        If lCountyCityByZip.CityName = cboResidenceCity.Text And lCountyCityByZip.CountyName = cboResidenceCounty.Text Then
                            lLoopReturned = False
                        End If
                    Next
                    If lLoopReturned = True Then
                        ' Only the five-digit part is shown, even when the longer entry was
                        ' looked up.
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, "ZIP code '" & lZipCode.Substring(0, 5) & "' is invalid for the city and county.", "", "ResidenceZip")
                    End If
                End If
            End If

            'Must have marital status entered
            If ucboMaritalStatus.Enabled AndAlso ucboMaritalStatus.Value Is Nothing Then
                ' Each of these three fields is required only when IsRequired says so for the
                ' current WIC status and VOC certification.
                If IsRequired("AuthRepMartStatus", mWicStatus, mIsVOCCertification) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", "Marital Status"), "", "MaritalStatus")
                End If
            End If
            'Must have education level entered
            If ucboEducationLevel.Enabled AndAlso ucboEducationLevel.Value Is Nothing Then
                If IsRequired("AuthRepEducationLevel", mWicStatus, mIsVOCCertification) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", "Education Level"), "", "EduLevel")
                End If
            End If

            'Must have Register To Vote entered
            Dim lSelRegToVoteRow As Infragistics.Win.UltraWinGrid.UltraGridRow = ucboRegisterToVote.SelectedRow
            ' The rule fires either when no grid row is selected or when the text is blank,
            ' whichever comes first.
            If lSelRegToVoteRow Is Nothing Or ucboRegisterToVote.Text = "" Then
                If IsRequired("AuthRepRegisterToVote", mWicStatus, mIsVOCCertification) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", lblRegisterToVote.Text), "", "RegisterToVote")
                End If

            End If

            '---- Determine the required address type of household address, if the household  was state certified
            If mParticipant.Certification IsNot Nothing AndAlso mParticipant.Certification.HasVocDocument Then
                If mServiceSite.CanIssueEbt Then
                    lHasVoc = True
                Else
                    ' Exit Sub skips every later check, including the EBT and initial contact
                    ' checks. Finally still runs, so ZIP, marital status, education and voting
                    ' rules already added can still select a tab and throw.
                    Exit Sub
                End If
            End If
            
            'check mParticipant.Certification.HasVocDocument to check voc flag 
            'and we should set boolean local variable, lHasVoc, to True if mParticipant.Certification.HasVocDocument = True
            'If lHasVoc = True andalso only if mServiceSite.CanIssueEbt is true then we can do other stuff
            
            '----
            If mIsCertified = True Or Not IsViewOnly Then
                mParticipant.Member.Verify()
                'Verify the Member object
                If mParticipant.Member.BrokenRules.Count > 0 Then
                    ' Member rules are merged in so the same tab search in Finally covers
                    ' them.
                    For Each lBrokenRule As Rule In mParticipant.Member.BrokenRules
                        mBrokenRules.Add(lBrokenRule)
                    Next
                End If

                If cboWICStatus.SelectedValue Is Nothing Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", "WIC Category"), "", cboWICStatus.Tag)
                End If

                'Verify Household object

                If mParticipant.Household Is Nothing Then
                    Dim agency As ParticipantServicesAgent = Instance.ParticipantServicesAgent()
                    mParticipant.Household = agency.GetHousehold(mParticipant.Member.HouseholdId)
                End If
                mParticipant.Household.Verify()

                If mParticipant.Household.BrokenRules.Count > 0 Then
                    ' Household rules are merged the same way.
                    For Each lBrokenRule As Rule In mParticipant.Household.BrokenRules
                        mBrokenRules.Add(lBrokenRule)
                    Next
                End If

                ' The state is checked only when something was typed. An empty state is left
                ' to the household rules.
                If Not umeResidenceState.Text.Trim = "" AndAlso VerifyState() = False Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10081D).Replace("{Control Label}", lblState.Text), "", "ResidenceState")
                End If

                ' Verify Email Address
                If txtEmail.Text.Trim.Length > 0 AndAlso Not IsEmailAddressValid(txtEmail.Text.Trim()) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.EmailAddressFormatError).Replace("{Control Label}", lblEmail.Text), "", txtEmail.Tag)
                End If

                ' A VOC document removes the residency requirement. Homeless participants
                ' never need residency proof.
                If lHasVoc = False Then 'only if Household has no Voc Doc

                    'validate residency info is not mising.
                    'If not homeless, then a choice must be made on under 'Residency' to the right, must be selected
                    'If value is Nothing, or empty string or "X", then the item is not selected and error.
                    If Not chkHomeless.Checked And (ucboResidencyProof.Value Is Nothing OrElse _
                        ucboResidencyProof.Value = "" OrElse ucboResidencyProof.Value = "X") Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", lblResidencyProof.Text), "", "Residency")
                    End If
                End If 'only if Household has no Voc Doc
            End If

            If lHasVoc = False Then
                'is participant not present
                If BusinessRules.IsPhysicallyPresent Then
                    ' A reason is demanded only when the participant is marked not present and
                    ' the presence rule is on.
                    If radNo.Checked AndAlso ucboReasonNotPresent.Value = Nothing Then
                        mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Warning, "If participant is marked as being not present then a reason must be provided.", "", "Reason"))
                    End If
                End If

                ' In the guided script one of Yes or No must be chosen. Elsewhere, leaving
                ' both unset is accepted.
                If Mode = ModeEnum.CertGuidedScript Then
                    If radYes.Checked = False And radNo.Checked = False Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", grpPhysicallyPresent.Text), "", grpPhysicallyPresent.Tag)
                    End If
                End If
                If chkHomeless.Checked Then
                    ' An empty fixed nighttime location and one that
                    ' LocationEnteredIsExistingValue flags give different messages under the
                    ' same tag.
                    If cboFixedNighttimeLocation.Text.Trim = "" Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10139D).Replace("{control label}", lblFixedNighttimeLocation.Text) & ".", "", "FixedLocation")
                    ElseIf LocationEnteredIsExistingValue() Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10375D).Replace("{Control Label}", "The " & lblFixedNighttimeLocation.Text), "", "FixedLocation")
                    End If
                End If

                VerifyStateAndLocalUse()

                ' The medical home fields are checked only when the business rules capture
                ' them.
                If LocalCache.BusinessRules.GetCaptureMedicalHome() Then
                    If ucboMedicalHomeType.Enabled AndAlso ucboMedicalHomeType.Value Is Nothing Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", lblTypeOfMedicalHome.Text), "", "MedicalHomeType")
                    End If
                    If ComboIsUnValued(cboMedicalHome) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", lblMedicalHome.Text), "", "MedicalHome")
                    End If
                End If

                ' The agency is looked up once and kept in mAgency for later calls.
                If mAgency Is Nothing Then
                    mAgency = GetAgency(mParticipant.Member.AgencyId)
                End If

                ' The clinic and provider requirements come from the participant's agency, not
                ' from this screen.
                If mAgency.IsRequireClinic AndAlso ComboIsUnValued(ucboMedicalClinic) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", UlblMedicalClinic.Text), "", "MedicalClinic")
                End If
                If mAgency.IsRequireProvider AndAlso ComboIsUnValued(ucboMedicalProvider) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", ulblMedicalProvider.Text), "", "MedicalProvider")
                End If


                'Verify ID Proof
                If ucboIDProof.Enabled Then
                    ' As with residency proof, "X" counts as no selection.
                    If ucboIDProof.Value Is Nothing OrElse ucboIDProof.Value = "" OrElse ucboIDProof.Value = "X" Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10041D).Replace("{Control Label}", "ID Proof"), "", "ID")
                    End If
                End If

                'Homeless
                If chkHomeless.Checked Then
                    ' check if Homeless Date Verified field has value
                    If chkHomeless.Checked And uccDateVerify.Value Is DBNull.Value Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10032D).Replace("{Control Label}", "Homeless Date Verified"), "", "DateVerify")
                    End If

                    ' The date checks run only when a date is present. A missing date gets
                    ' only the required-field warning above.
                    If (uccDateVerify.Value IsNot DBNull.Value) Then
                        'Date Verified is later than today
                        If uccDateVerify.Value > System.DateTime.Now Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10079D), "", "DateVerify")
                        End If

                        'Date verified is more than 30 days ago.'
                        If DateDiff(DateInterval.Day, CType(uccDateVerify.Value, Date), System.DateTime.Now) > 30 Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10080D), "", "DateVerify")
                        End If
                    End If
                End If 'homeless

                'check race and ethnicity for null value before verifying again
                If mParticipant.Member.RaceEthnicityCode = "" Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10032D).Replace("{Control Label}", btnRaceEthnicity.Text), "", btnRaceEthnicity.Tag)
                End If

                'if the tribe is captured for the state and the participant is American Indian/Alaskan Native, the tribe must be entered
                If mParticipant.Member.PendingCertificationId > 0 AndAlso mParticipant.Member.RaceEthnicityCode = "201" AndAlso LocalCache.BusinessRules.GetCaptureTribe() Then
                    If mParticipant.Member.TribeCode = "" Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10032D).Replace("{Control Label}", btnRaceEthnicity.Text), "", btnRaceEthnicity.Tag)
                    End If
                End If
            End If

            ' set local variables to determine whether EBT Household Account is enabled and if the account was changed with applicant as pending cardholder from QUALATIA
            Dim lIsEBTHouseholdAccountEnabled As Boolean = False
            Dim lIsQUALATIAHouseholdAccountChangeWithApplicant As Boolean = False
            Dim lNewPrimaryCardholderID As Integer

            ' EBT checks need both an EBT-capable site and a loaded household account.
            If mServiceSite.CanIssueEbt AndAlso Not mEbtHouseholdAccount Is Nothing Then
                lIsEBTHouseholdAccountEnabled = True
                If mEbtHouseholdAccountPrimaryCardholderOwner = EBTHouseholdAccountCardholderOwner.Applicant Then
                    lIsQUALATIAHouseholdAccountChangeWithApplicant = True
                    ' Val reads only the last character of the cardholder ID. For example, an
                    ' ID ending in "1" gives 1 and one ending in "3" gives 3. An empty ID
                    ' makes Last() throw, and the general Catch turns that into a warning.
                    lNewPrimaryCardholderID = Val(mOriginalParticipant.Household.EbtPrimaryCardholderID.Last())
                End If

            End If

            ' if we are in EBT Household account, if the primary cardhoder is not a pending applicant
            ' otherwise, if we are not in EBT Household account, do the validations below 
            If (lNewPrimaryCardholderID <> 1) Or Not mServiceSite.CanIssueEbt Then

                If txtAuthRepLast.Enabled And txtAuthRepLast.Text.Trim = "" Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10032D).Replace("{Control Label}", "Authorized Representative Last Name"), "", "AuthRepLast")
                End If

                If txtAuthRepFirst.Enabled And txtAuthRepFirst.Text.Trim = "" Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10032D).Replace("{Control Label}", "Authorized Representative First Name"), "", "AuthRepFirst")
                End If


            End If

            ' Verify EBT Specific Demographic changes when the participant info is not the same as the one stored in QUALATIA
            If lIsEBTHouseholdAccountEnabled Then
                Dim lCheckChangesAgainstQUALATIA As Boolean = False  ' to determine whether have the accounts been changed from the original account
                Dim lSaveAnyway As Boolean = False  ' to ensure we get back to save process after the EBT Demo screen is closed

                ' if we have not yet verify QUALATIA changes raise the screen
                If lSaveAnyway = False And mBrokenRules.Count <= 0 Then
                    lCheckChangesAgainstQUALATIA = mEbtHouseholdAccount.CheckForQUALATIAChanges(mParticipant, mEbtHouseholdAccountPrimaryCardholderOwner, mEbtHouseholdAccountAlternateCardholderOwner)

                    ' raise the screen if participant info is different from the one in QUALATIA and people clicked on milestone OR participant has changed password
                    If (lCheckChangesAgainstQUALATIA And Not mOriginalEbtHouseholdAccount Is Nothing) Or mMiEBTHHDemoClicked Then

                        Dim lForm As New frmEBTHouseholdDemo
                        lForm.Participant = mParticipant
                        lForm.ServiceSite = mServiceSite
                        lForm.EBTHouseholdAccount = mEbtHouseholdAccount

                        ' if the milestone task has not been clicked before trying to save the participant, RasieEvent OnAutoOpen will NOT be invoked since
                        ' the screen is not opened by selecting the milestone task. Need to set the property IsAutoOpen to True.
                        If mMiEBTHHDemoClicked = False Then
                            lForm.IsAutoOpen = True
                        End If

                        ' Let's also revert back the EBT changes only if they decided to not modify anything else
                        If lForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                            ' reload the original ebt household account with the one we just retrieved from QUALATIA
                            If mOriginalEbtHouseholdAccount Is Nothing Then
                                ' keep the data prior to the changes made to the participant information
                                mOriginalEbtHouseholdAccount = New WIC.Participant.EBTHouseholdAccount(CType(mEbtHouseholdAccount.DataSet.Copy, dsEBTHouseholdAccount), Environment.MachineName)
                            Else
                                ' the data saved is from QUALATIA with new demographic info added by the user, so we need to update the saved changes to the original
                                ' data changes up to this step because in future, they personally may change something they decided to change in EBT Household Demo screen
                                mOriginalEbtHouseholdAccount.DataSet = CType(mEbtHouseholdAccount.DataSet.Copy, dsEBTHouseholdAccount)
                            End If

                            ' also update the cardholder id in mParticipant with the same id in mOriginalParticipant (just been retrieved from QUALATIA) 
                            ' Otherwise, mOriginalParticipant.Household.EBTPrimaryCardholderID  will mismatch the data in QUALATIA that has to set after save process
                            ' is completed and trigger an exception
                            Dim lOrigParticipant As WIC.Participant.Participant = CType(ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Member.StateWicId), WIC.Participant.Participant)
                            ' Both the original and the working participant take the IDs just
                            ' fetched. Otherwise the two would disagree with the card
                            ' processor after save.
                            mOriginalParticipant.Household.EbtPrimaryCardholderID = lOrigParticipant.Household.EbtPrimaryCardholderID
                            mOriginalParticipant.Household.EbtAlternateCardholderID = lOrigParticipant.Household.EbtAlternateCardholderID
                            mParticipant.Household.EbtPrimaryCardholderID = lOrigParticipant.Household.EbtPrimaryCardholderID
                            mParticipant.Household.EbtAlternateCardholderID = lOrigParticipant.Household.EbtAlternateCardholderID
                            ' Reload after the IDs are synced so the screen reflects the
                            ' account as it now stands with the processor.
                            LoadEBTHouseholdAccount()


                        ElseIf lCheckChangesAgainstQUALATIA AndAlso Not mOriginalEbtHouseholdAccount Is Nothing AndAlso _
                               MsgBox("Do you want to revert the EBT specific changes that you made so that you may proceed working with this Participant?", _
                                      MsgBoxStyle.YesNo, "EBT Household Demographics") = MsgBoxResult.Yes Then
                            ' the participant want to bypass the changes and has not yet modified anything else

                            ' first let's revert the screen back to the original household demographics data prior to change
                            txtMailAddress.Text = mOriginalParticipant.Household.MailAddress
                            txtMailCity.Text = mOriginalParticipant.Household.MailCity
                            umeMailState.Text = mOriginalParticipant.Household.MailState
                            umeMailZip.Text = mOriginalParticipant.Household.MailZip
                            ' CStr formats the date with the current culture before the date
                            ' control parses it back.
                            uccDateOfBirth.Text = CStr(mOriginalParticipant.Member.DateOfBirth)
                            txtFirstName.Text = mOriginalParticipant.Member.FirstName
                            txtLastName.Text = mOriginalParticipant.Member.LastName
                            txtMI.Text = mOriginalParticipant.Member.MiddleInitial
                            umeTelephone1.Text = mOriginalParticipant.Household.Telephone1
                            ucboLanguage1.Value = mOriginalParticipant.Household.LanguagePreferenceCode

                            ' second let's also revert back the information in mParticipant
                            mParticipant.Household.MailAddress = mOriginalParticipant.Household.MailAddress
                            mParticipant.Household.MailCity = mOriginalParticipant.Household.MailCity
                            mParticipant.Household.MailState = mOriginalParticipant.Household.MailState
                            mParticipant.Household.MailZip = mOriginalParticipant.Household.MailZip
                            mParticipant.Member.DateOfBirth = mOriginalParticipant.Member.DateOfBirth
                            mParticipant.Member.FirstName = mOriginalParticipant.Member.FirstName
                            mParticipant.Member.LastName = mOriginalParticipant.Member.LastName
                            mParticipant.Member.MiddleInitial = mOriginalParticipant.Member.MiddleInitial
                            mParticipant.Household.Telephone1 = mOriginalParticipant.Household.Telephone1
                            mParticipant.Household.LanguagePreferenceCode = mOriginalParticipant.Household.LanguagePreferenceCode

                            Dim lCardHolderPartID As Integer

                            If mEbtHouseholdAccountPrimaryCardholderOwner = EBTHouseholdAccountCardholderOwner.Applicant Then
                                lCardHolderPartID = Val(mOriginalParticipant.Household.EbtPrimaryCardholderID.Last())

                                ' The last digit of the cardholder ID selects which
                                ' representative's names to restore. Any value other than 1, 2
                                ' or 3 restores none.
                                Select Case lCardHolderPartID
                                    Case 1  ' if the applicant is the primary cardholder pending on QUALATIA and also the proxy of this HH
                                        ' revert the data back once more
                                        mParticipant.Household.AuthRepFirstName = mOriginalParticipant.Household.AuthRepFirstName
                                        mParticipant.Household.AuthRepMiddleInitial = mOriginalParticipant.Household.AuthRepMiddleInitial
                                        mParticipant.Household.AuthRepLastName = mOriginalParticipant.Household.AuthRepLastName
                                        txtAuthRepFirst.Text = mOriginalParticipant.Household.AuthRepFirstName
                                        txtAuthRepMI.Text = mOriginalParticipant.Household.AuthRepMiddleInitial
                                        txtAuthRepLast.Text = mOriginalParticipant.Household.AuthRepLastName

                                    Case 2  ' if the applicant is the primary cardholder pending on QUALATIA but one of the alternates of this HH
                                        mParticipant.Household.AltRep1FirstName = mOriginalParticipant.Household.AltRep1FirstName
                                        mParticipant.Household.AltRep1MiddleInitial = mOriginalParticipant.Household.AltRep1MiddleInitial
                                        mParticipant.Household.AltRep1LastName = mOriginalParticipant.Household.AltRep1LastName
                                        txtAltAuthRepFirst.Text = mOriginalParticipant.Household.AltRep1FirstName
                                        txtAltAuthRepMI.Text = mOriginalParticipant.Household.AltRep1MiddleInitial
                                        txtAltAuthRepLast.Text = mOriginalParticipant.Household.AltRep1LastName

                                    Case 3   ' if the applicant is the primary cardholder pending on QUALATIA but one of the proxies of this HH
                                        mParticipant.Household.AltRep2FirstName = mOriginalParticipant.Household.AltRep2FirstName
                                        mParticipant.Household.AltRep2MiddleInitial = mOriginalParticipant.Household.AltRep2MiddleInitial
                                        mParticipant.Household.AltRep2LastName = mOriginalParticipant.Household.AltRep2LastName
                                        txtProxyFirst.Text = mOriginalParticipant.Household.AltRep2FirstName
                                        txtProxyMI.Text = mOriginalParticipant.Household.AltRep2MiddleInitial
                                        txtProxyLast.Text = mOriginalParticipant.Household.AltRep2LastName
                                End Select

                            End If

                            ' This is checked independently of the primary owner. When the
                            ' applicant owns both cards, two representatives can be reverted.
                            If mEbtHouseholdAccountAlternateCardholderOwner = EBTHouseholdAccountCardholderOwner.Applicant Then
                                lCardHolderPartID = Val(mOriginalParticipant.Household.EbtAlternateCardholderID.Last())
                                Select Case lCardHolderPartID
                                    Case 1  ' if the applicant is the alternate owner pending on QUALATIA and also the proxy of this HH
                                        ' revert the data back once more
                                        mParticipant.Household.AuthRepFirstName = mOriginalParticipant.Household.AuthRepFirstName
                                        mParticipant.Household.AuthRepMiddleInitial = mOriginalParticipant.Household.AuthRepMiddleInitial
                                        mParticipant.Household.AuthRepLastName = mOriginalParticipant.Household.AuthRepLastName
                                        txtAuthRepFirst.Text = mOriginalParticipant.Household.AuthRepFirstName
                                        txtAuthRepMI.Text = mOriginalParticipant.Household.AuthRepMiddleInitial
                                        txtAuthRepLast.Text = mOriginalParticipant.Household.AuthRepLastName

                                    Case 2  ' if the applicant is the alternate owner pending on QUALATIA but one of the alternates of this HH
                                        mParticipant.Household.AltRep1FirstName = mOriginalParticipant.Household.AltRep1FirstName
                                        mParticipant.Household.AltRep1MiddleInitial = mOriginalParticipant.Household.AltRep1MiddleInitial
                                        mParticipant.Household.AltRep1LastName = mOriginalParticipant.Household.AltRep1LastName
                                        txtAltAuthRepFirst.Text = mOriginalParticipant.Household.AltRep1FirstName
                                        txtAltAuthRepMI.Text = mOriginalParticipant.Household.AltRep1MiddleInitial
                                        txtAltAuthRepLast.Text = mOriginalParticipant.Household.AltRep1LastName
                                    Case 3   ' if the applicant is the alternate owner pending on QUALATIA but one of the proxies of this HH
                                        mParticipant.Household.AltRep2FirstName = mOriginalParticipant.Household.AltRep2FirstName
                                        mParticipant.Household.AltRep2MiddleInitial = mOriginalParticipant.Household.AltRep2MiddleInitial
                                        mParticipant.Household.AltRep2LastName = mOriginalParticipant.Household.AltRep2LastName
                                        txtProxyFirst.Text = mOriginalParticipant.Household.AltRep2FirstName
                                        txtProxyMI.Text = mOriginalParticipant.Household.AltRep2MiddleInitial
                                        txtProxyLast.Text = mOriginalParticipant.Household.AltRep2LastName
                                End Select
                            End If
                            ' need to reload the original ebt household account since the data in mOriginalEbtHouseholdAccount has been updated with
                            ' the account info from QUALATIA
                            LoadEBTHouseholdAccount()
                        ElseIf lCheckChangesAgainstQUALATIA AndAlso Not mOriginalEbtHouseholdAccount Is Nothing Then
                            ' in case the user wants to proceed with the changes but have not modified and saved the changes in EBT Demo screen
                            mBrokenRules.Add(Rule.LevelTypeEnum.Warning, "The household demographics changes must be communicated to JP Morgan in order to be saved.", "", "")

                        End If
                        lForm.Dispose()
                    End If
                End If
            End If

            ' Participant is an Applicant or is on the Guided Script Person Centric Screen
            If Mode = ModeEnum.CertGuidedScript Then
                ' Initial contact is required when the certification is postpartum with no
                ' pregnancy and no effective date, or when the WIC status code is "P", and the
                ' button is enabled.
                If btnInitialContact.Enabled AndAlso ((Not IsNothing(mParticipant.Certification) AndAlso mParticipant.Certification.PostpartumId <> 0 AndAlso mParticipant.Certification.PregnancyId = 0 AndAlso mParticipant.Certification.EffectiveDate = Nothing) Or mParticipant.Member.WicStatusCode = "P") Then
                    ' A contact record without a date counts the same as no record.
                    If IsNothing(mInitialContact) OrElse mInitialContact.InitialContactDate = Nothing Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Warning, lResources.GetString(10032D).Replace("{Control Label}", "Initial Contact"), "", btnInitialContact.Tag)
                    End If
                End If
            End If


        Catch Ex As Net.WebException
            ' Finally still runs after this rethrow. If earlier rules match a control, the
            ' FormVerificationException thrown there replaces this WebException.
            Throw
        Catch Ex As SqlClient.SqlException
            Throw
        Catch ex As Exception
            ' Any other failure, including a failed service call or lookup, becomes a warning
            ' with an empty tag. On its own it does not select a tab or throw.
            mBrokenRules.Add(Rule.LevelTypeEnum.Warning, ex.Message, "", "")
        Finally
            lResources = Nothing

            ' Rules are matched to tabs by comparing each rule's Tag with the Tag of the tab's
            ' direct child controls and their immediate children only. Deeper nesting is not
            ' searched. The tabs are scanned in a fixed order: sub-demographics, then
            ' Additional Info 1, then Additional Info 2. The first tab holding any broken
            ' rule's control is selected, even if an earlier rule in the list belongs to a
            ' later tab. If no tag matches, Verify returns normally and the rules stay in
            ' mBrokenRules for the caller to read.
            If mBrokenRules.Count > 0 Then
                Dim lBrokenRule As Rule
                Dim lFoundControl As Boolean

                For Each lBrokenRule In mBrokenRules
                    'Check subdemographics
                    lFoundControl = False
                    For Each lOneControl As Control In utpSubDemographics.Controls
                        If TypeOf (lOneControl.Tag) Is String AndAlso lOneControl.Tag = lBrokenRule.Tag Then
                            lFoundControl = True
                            Exit For
                        End If

                        For Each lOneContainedControl As Control In lOneControl.Controls
                            If TypeOf (lOneContainedControl.Tag) Is String AndAlso lOneContainedControl.Tag = lBrokenRule.Tag Then
                                lFoundControl = True
                                Exit For
                            End If
                        Next
                        If lFoundControl Then Exit For
                    Next
                    If lFoundControl Then
                        Me.utcDemographics.SelectedTab = Me.utpSubDemographics.Tab
                        ' The exception carries every broken rule, not only those on the
                        ' selected tab.
                        Throw New FormVerificationException(mBrokenRules)
                    End If

                Next
                For Each lBrokenRule In mBrokenRules
                    lFoundControl = False
                    'Check Additional Info 1
                    For Each lOneControl As Control In utpAdditionalInfo1.Controls
                        If TypeOf (lOneControl.Tag) Is String AndAlso lOneControl.Tag = lBrokenRule.Tag Then
                            lFoundControl = True
                            Exit For
                        End If

                        For Each lOneContainedControl As Control In lOneControl.Controls
                            If TypeOf (lOneContainedControl.Tag) Is String AndAlso lOneContainedControl.Tag = lBrokenRule.Tag Then
                                lFoundControl = True
                                Exit For
                            End If
                        Next
                        If lFoundControl Then Exit For
                    Next
                    If lFoundControl Then
                        Me.utcDemographics.SelectedTab = Me.utpAdditionalInfo1.Tab
                        Throw New FormVerificationException(mBrokenRules)
                    End If
                Next
                For Each lBrokenRule In mBrokenRules
                    lFoundControl = False
                    'Check Additional Info 2
                    For Each lOneControl As Control In utpAdditionalInfo2.Controls
                        If TypeOf (lOneControl.Tag) Is String AndAlso lOneControl.Tag = lBrokenRule.Tag Then
                            lFoundControl = True
                            Exit For
                        End If

                        For Each lOneContainedControl As Control In lOneControl.Controls
                            If TypeOf (lOneContainedControl.Tag) Is String AndAlso lOneContainedControl.Tag = lBrokenRule.Tag Then
                                lFoundControl = True
                                Exit For
                            End If
                        Next

                        If lFoundControl Then Exit For
                    Next
                    If lFoundControl Then
                        Me.utcDemographics.SelectedTab = Me.utpAdditionalInfo2.Tab
                        Throw New FormVerificationException(mBrokenRules)
                    End If
                Next
            End If
        End Try

    End Sub

#End Region

End Class
