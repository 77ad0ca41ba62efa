' Fills the participant demographics control from the loaded participant record in three stages.
' LoadDemo1 covers identity, address, status and certification. LoadDemo2 covers medical home,
' local and state use fields, and hardships. LoadDemo3 covers preferences, representatives,
' priority, termination and waiting list. Each stage reads the shared mParticipant and is guarded
' by its own loaded flag, so a repeat call leaves the controls as they are. The helper loaders
' bind lookup lists into the combos, and LoadDemo1 later picks values in those combos by
' SelectedValue or by row, so the lists need to be bound before the values are chosen. Every
' method sends a caught exception to the parent form's HandleException together with the form's
' title.
Imports System.Windows.Forms
Imports WIC.Participant
Imports WIC.ServiceAgents.Instance
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Common.Mapping
Imports WIC.Common.Utilities

Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase

    ''' <summary>
    ''' Loads the first group of demographic and certification fields into the controls. Once
    ''' mLoadedDemo1 is True, later calls do nothing. The control enablement rules near the end run
    ''' in order, so a later block can override the Enabled state that an earlier block set.
    ''' </summary>
    Private Sub LoadDemo1()
        Try
            If Not mParticipant Is Nothing Then
                If Not mLoadedDemo1 Then
                    If Not mParticipant.Member Is Nothing Then
                        ' The batch issuance checkbox is shown and set only when the business rule
                        ' uses batch issuance. Otherwise it is hidden and its checked state is
                        ' left as it was.
                        If BusinessRules.UsesBatchIssuance Then
                            chkBatchIssuance.Visible = True
                            chkBatchIssuance.Checked = mParticipant.Member.IsBatchIssuance
                        Else
                            chkBatchIssuance.Visible = False
                        End If

                        txtLastName.Text = mParticipant.Member.LastName
                        txtFirstName.Text = mParticipant.Member.FirstName
                        txtMI.Text = mParticipant.Member.MiddleInitial
                        ' When the rule hides the Medicaid ID, the textbox is not written, so it
                        ' keeps whatever text it had before.
                        If Not BusinessRules.GetHideMedicaidID Then
                            txtMedicaidID.Text = mParticipant.Member.MedicaidID
                        End If
                        ' Date.MinValue marks a date that is not set. A date of birth of 3 Jan
                        ' 2015 is written as "01/03/2015".
                        If mParticipant.Member.DateOfBirth <> Date.MinValue Then
                            uccDateOfBirth.Value = Format(mParticipant.Member.DateOfBirth, "MM/dd/yyyy")
                        End If

                        If Not mParticipant.Household Is Nothing Then
                            ' The homeless flag is set and CheckHomeless is applied before the
                            ' address fields are filled. The verified date is copied only when it
                            ' is not Date.MinValue.
                            chkHomeless.Checked = mParticipant.Household.IsHomeless
                            CheckHomeless()
                            If mParticipant.Household.HomeLessVerifiedDate <> Date.MinValue Then
                                uccDateVerify.Value = Format(mParticipant.Household.HomeLessVerifiedDate, "MM/dd/yyyy")
                            End If
                            txtResidenceAddress.Text = mParticipant.Household.Address
                            chkMigrant.Checked = mParticipant.Household.IsMigrant
                            umeResidenceState.Text = mParticipant.Household.State

                            ' There are three cases for the address. If both state and county are
                            ' present, the county list is loaded and the county selected, and the
                            ' city list is loaded only when that county matched a row
                            ' (SelectedIndex above -1). If only the ZIP is known, both lists are
                            ' loaded and county, city and ZIP enablement are adjusted. In any
                            ' other case, the county list is loaded when a state is present.
                            If umeResidenceState.Text <> "" And mParticipant.Household.CountyCode <> "" Then
                                ' LoadCounty has to run before SelectedValue is assigned, because
                                ' a value can only be selected once the county list is bound.
                                LoadCounty()
                                cboResidenceCounty.SelectedValue = mParticipant.Household.CountyCode
                                If cboResidenceCounty.SelectedIndex > -1 Then
                                    LoadLocalMunicipality()
                                    cboResidenceCity.SelectedValue = mParticipant.Household.LocalMunicipalityCode
                                End If
                            ElseIf mParticipant.Household.CountyCode = "" And mParticipant.Household.LocalMunicipalityCode = "" And mParticipant.Household.Zip <> "" Then
                                LoadCounty()
                                LoadLocalMunicipality()
                                EnableCounty(True, True)
                                EnableCity(False, True)
                                EnableZIP(True, False)
                            Else
                                If umeResidenceState.Text <> "" Then
                                    LoadCounty()
                                End If
                            End If

                            umeResidenceZip.Text = mParticipant.Household.Zip
                            txtMailAddress.Text = mParticipant.Household.MailAddress
                            txtMailCity.Text = mParticipant.Household.MailCity
                            umeMailState.Text = mParticipant.Household.MailState
                            umeMailZip.Text = mParticipant.Household.MailZip
                            umeTelephone1.Text = mParticipant.Household.Telephone1
                            txtComment1.Text = mParticipant.Household.TelephoneCommentOne
                            umeTelephone2.Text = mParticipant.Household.Telephone2
                            txtComment2.Text = mParticipant.Household.TelephoneCommentTwo
                            txtEmail.Text = mParticipant.Household.EmailAddress
                        End If
                        ' mSelectedWICStatus keeps whatever value the combo actually accepted, not
                        ' the raw member code.
                        cboWICStatus.SelectedValue = mParticipant.Member.WicStatusCode
                        mSelectedWICStatus = CStr(cboWICStatus.SelectedValue)
                        ' SetGender is applied straight after the gender value is set, so it works
                        ' from the value just loaded.
                        ucboGender.Value = mParticipant.Member.GenderCode
                        SetGender()

                        umeSocialSecurityNumber.Text = mParticipant.Member.SocialSecurityNumber

                        ' The residency proof code is trimmed before it is compared. A pending
                        ' code selects Rows(0), which is the "** PENDING PROOF **" row when
                        ' LoadResidencyProof inserted one, unless the household is homeless, in
                        ' which case the combo is cleared. "-1" clears the combo. Any other
                        ' non-empty code is selected as a value. An empty code leaves the combo
                        ' untouched.
                        If mParticipant.Member.ResidencyProofCode.Trim.ToString = BusinessRules.GetPendingResidencyProofValue Then
                            If Not chkHomeless.Checked Then
                                ucboResidencyProof.SelectedRow = ucboResidencyProof.Rows(0)
                            Else
                                ucboResidencyProof.Value = Nothing
                            End If
                        ElseIf mParticipant.Member.ResidencyProofCode.Trim.ToString = "-1" Then
                            ucboResidencyProof.Value = Nothing
                        ElseIf mParticipant.Member.ResidencyProofCode.Length > 0 Then
                            ucboResidencyProof.Value = mParticipant.Member.ResidencyProofCode.Trim.ToString
                        End If

                        ' When the certification guided script invoked this load and no other
                        ' member's proof is selected yet, the proof is checked against another
                        ' member. The verified date is then taken from that other member instead
                        ' of from this member.
                        If mParticipant.Member.InvokedByCGS AndAlso Not mParticipant.Member.OtherMemberResidencyProofIsSelected Then
                            CheckOtherMemberResProof4Cert()
                            mResidencyVerifiedDate = mParticipant.Member.OtherMemberResidencyVerifiedDate
                        Else
                            mResidencyVerifiedDate = mParticipant.Member.ResidencyVerifiedDate
                        End If
                        ' Marks the residency proof fields as loaded. This is set only after the
                        ' proof value and its verified date have been applied.
                        mResidencyProofLoaded = True

                        ' An empty ID proof code selects the first row, and "-1" clears the combo.
                        ' Any other code is selected by value.
                        If mParticipant.Member.IdentificationProofCode = "" Then
                            ucboIDProof.SelectedRow = ucboIDProof.Rows.GetItem(0)
                        ElseIf mParticipant.Member.IdentificationProofCode = "-1" Then
                            ucboIDProof.Value = Nothing
                        ElseIf mParticipant.Member.IdentificationProofCode.Length > 0 Then
                            ucboIDProof.Value = mParticipant.Member.IdentificationProofCode
                        End If
                        cboFixedNighttimeLocation.SelectedValue = mParticipant.Member.FixedLocationId
                        txtMaidenLast.Text = mParticipant.Member.MotherLastName
                        txtMaidenFirst.Text = mParticipant.Member.MotherFirstName
                        txtMotherMI.Text = mParticipant.Member.MotherMiddleInitial

                        ' LoadServiceSite fills the clinic list before the member's clinic is
                        ' selected. When the clinic default staff rule is off, the staff list for
                        ' that clinic is loaded and then the member's user profile is selected in
                        ' it.
                        LoadServiceSite()
                        cboClinicAssigned.SelectedValue = mParticipant.Member.ClinicId
                        If Not BusinessRules.GetClnDefaultStaffID Then
                            LoadStaffMember(mParticipant.Member.ClinicId)
                            cboResource.SelectedValue = mParticipant.Member.UserProfileId
                        End If
                        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.amCentralPrintSite Then
                            SetMaiden()
                        End If
                    End If
                    ' This block runs only in guided script mode. It fetches the income contacts
                    ' for the participant's state WIC ID and shows the most recent contact's
                    ' amount, but only if that screening falls on or after the certification start
                    ' date. A frequency of 12 shows MonthlyAmount, 1 shows AnnualAmount, and any
                    ' other value shows WeeklyAmount. For example, with 12 and a monthly amount of
                    ' 25000 the label reads "$25,000". A screening dated before the start shows
                    ' "$0". With no contacts the label is left unchanged.
                    If Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript Then
                        mParticipant.IncomeContacts = ParticipantServicesAgent.GetMemberIncomeContacts(mParticipant.StateWicId)
                        If Not mParticipant.IncomeContacts Is Nothing AndAlso mParticipant.IncomeContacts.Count > 0 Then
                            If mParticipant.IncomeContacts.GetMostRecentIncomeContact.ScreenDate >= mParticipant.Certification.StartDate Then
                                mParticipant.IncomeContacts.Sort("ScreenDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                                If BusinessRules.GetIncomeViewFrequency = 12 Then
                                    lblAnnualIncomeValue.Text = "$" & mParticipant.IncomeContacts.GetMostRecentIncomeContact.MonthlyAmount.ToString("#,###,###")
                                ElseIf BusinessRules.GetIncomeViewFrequency = 1 Then
                                    lblAnnualIncomeValue.Text = "$" & mParticipant.IncomeContacts.GetMostRecentIncomeContact.AnnualAmount.ToString("#,###,###")
                                Else
                                    lblAnnualIncomeValue.Text = "$" & mParticipant.IncomeContacts.GetMostRecentIncomeContact.WeeklyAmount.ToString("#,###,###")
                                End If
                            Else
                                lblAnnualIncomeValue.Text = "$0"
                            End If
                        End If
                    End If
                    chkLivingWithFosterParents.Checked = mParticipant.Member.HasFosterParents
                    ' mIsCertified is False only when the certification's end date and ineligible
                    ' date are both unset. It is True when either date is set, and also when there
                    ' is no certification at all.
                    If Not mParticipant.Certification Is Nothing Then
                        'Valid Certification?
                        If mParticipant.Certification.EndDate = Date.MinValue And _
                          mParticipant.Certification.IneligibleDate = Date.MinValue Then
                            mIsCertified = False
                        Else
                            mIsCertified = True
                        End If
                        ' While the certification guided script is open, the WIC status combo is
                        ' enabled only when there is no previous certification.
                        If mParticipant.Member.CGSIsOpened Then
                            If HasPreviousCertification() Then
                                cboWICStatus.Enabled = False
                            Else
                                cboWICStatus.Enabled = True
                            End If
                        Else
                            If mParticipant.Certification Is Nothing Then
                                cboWICStatus.Enabled = True
                            ElseIf Not mParticipant.Certification.IsValid Then
                                cboWICStatus.Enabled = True
                            End If
                        End If

                        If mParticipant.Member.CGSIsOpened Then
                            If HasPreviousCertification() Then
                                cboWICStatus.Enabled = False
                            Else
                                cboWICStatus.Enabled = True
                            End If
                        ElseIf Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsPending Then
                            ' For a pending certification, the status stays editable only for an
                            ' infant who has had a first birthday. For example, an infant born two
                            ' years ago has an age of 2, which is greater than 0, so the combo is
                            ' enabled. In every other pending case it is disabled.
                            If mParticipant.Member.WicStatusCode = WicStatusCode.Infant And GetAgeInYears(mParticipant.Member.DateOfBirth, Date.Today) > 0 Then
                                cboWICStatus.Enabled = True
                            Else
                                cboWICStatus.Enabled = False
                            End If
                        ElseIf mParticipant.Member.CertificationId > 0 AndAlso Not mParticipant.Certification.IsValid Then
                            With mParticipant.Member
                                If .WicStatusCode = WicStatusCode.Infant Or _
                                .WicStatusCode = WicStatusCode.BreastFeeding Or _
                                .WicStatusCode = WicStatusCode.NonBreastFeeding Then
                                    cboWICStatus.Enabled = True
                                End If
                            End With
                        End If
                        ' The state office and central administrative site modes always lock WIC
                        ' status and gender. Because this block runs after the rules above, it
                        ' overrides them.
                        If Me.ApplicationMode = Windows.Participant.ApplicationMode.amStateOffice Or _
                        Me.ApplicationMode = Windows.Participant.ApplicationMode.amCentralAdministrativeSite Then
                            cboWICStatus.Enabled = False
                            ucboGender.Enabled = False
                        End If
                        ' The copy and initial contact buttons are enabled when the certification
                        ' is valid. The in-process check further down can disable them again.
                        If mParticipant.Certification.IsValid Then
                            btnSameAsResidence.Enabled = True
                            btnCopyDemographics.Enabled = True
                            btnInitialContact.Enabled = True

                        End If
                        ' There are three cases for physical presence. If the participant is not
                        ' present and no reason is given, neither radio button is checked. If
                        ' present, Yes is checked and the reason combo is cleared and disabled. If
                        ' absent with a reason, No is checked, the reason is shown, and the reason
                        ' combo is enabled only when both radio buttons are enabled.
                        If Not mParticipant.Certification.IsPhysicallyPresent And _
                          mParticipant.Certification.ReasonNotPresentCode.Length = 0 Then
                            radYes.Checked = False
                            radNo.Checked = False
                            ucboReasonNotPresent.Value = Nothing
                        ElseIf mParticipant.Certification.IsPhysicallyPresent Then
                            radYes.Checked = True
                            radNo.Checked = False
                            ucboReasonNotPresent.Enabled = False
                            ucboReasonNotPresent.Value = Nothing
                        Else
                            radYes.Checked = False
                            radNo.Checked = True
                            ucboReasonNotPresent.Value = mParticipant.Certification.ReasonNotPresentCode
                            If radYes.Enabled And radNo.Enabled Then
                                ucboReasonNotPresent.Enabled = True
                            End If
                        End If
                    Else
                        mIsCertified = True
                    End If

                    ' The state profile is fetched from the service agent only once and then
                    ' reused. Below, it supplies the default residence state.
                    If mStateProfile Is Nothing Then
                        mStateProfile = ParticipantServicesAgent.GetStateProfile
                    End If

                    If Not mServiceSite Is Nothing Then
                        ' The clinic assignment cannot be changed when the service site can issue
                        ' EBT.
                        If mServiceSite.CanIssueEbt Then
                            cboClinicAssigned.Enabled = False
                        End If
                    End If

                    ' When there is no household or its state is blank, the residence state falls
                    ' back to the state profile's state code.
                    If mParticipant.Household Is Nothing OrElse mParticipant.Household.State.Trim.Length = 0 Then
                        umeResidenceState.Text = mStateProfile.StateCode
                    End If

                    ' A certification or mid-certification assessment in progress outside guided
                    ' script mode disables the copy and initial contact buttons. This runs last,
                    ' so it wins over the valid-certification enabling above.
                    If (mParticipant.IsCertificationInProcess() Or mParticipant.IsMidCertificationAssessmentInProcess()) AndAlso Mode <> ModeEnum.CertGuidedScript Then
                        btnSameAsResidence.Enabled = False
                        btnCopyDemographics.Enabled = False
                        btnInitialContact.Enabled = False
                    End If

                    mLoadedDemo1 = True
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the second group of fields. Once mLoadedDemo2 is True, later calls do nothing.
    ''' </summary>
    Private Sub LoadDemo2()
        Try
            Dim blnIsCertified As Boolean
            Dim intIndex As Integer
            Dim blnSelected As Boolean
            If Not mParticipant Is Nothing Then
                If Not mLoadedDemo2 Then
                    blnIsCertified = False
                    If Not mParticipant.Certification Is Nothing Then
                        blnIsCertified = mParticipant.Certification.IsValid
                    End If

                    ' The medical home combo gets its own BindingContext and shows the member's
                    ' medical home when the ID is not the type's default value. When the rule does
                    ' not capture medical home, the combo is disabled and left unfilled.
                    If BusinessRules.GetCaptureMedicalHome Then
                        cboMedicalHome.BindingContext = New System.Windows.Forms.BindingContext
                        If mParticipant.Member.MedicalHomeId <> Nothing Then
                            cboMedicalHome.SelectedValue = mParticipant.Member.MedicalHomeId
                        Else
                            cboMedicalHome.SelectedIndex = -1
                            cboMedicalHome.SelectedIndex = -1
                        End If
                    Else
                        cboMedicalHome.Enabled = False
                    End If

                    If Not mParticipant.Household Is Nothing Then
                        ucboHowHeardWic.Value = mParticipant.Household.LearnedOfWicCode
                    End If

                    If Not mParticipant.Member Is Nothing Then
                        ucboDisability.Value = mParticipant.Member.DisabilityCode
                        ucboInsuranceType.Value = mParticipant.Member.InsuranceTypeCode
                        ucboMedicalHomeType.Value = mParticipant.Member.MedicalHomeTypeCode

                        ' The clinic and provider combos follow the same pattern: an ID that is
                        ' not the default is selected, and otherwise the selection is cleared to
                        ' index -1.
                        If mParticipant.Member.MedicalClinicID <> Nothing Then
                            ucboMedicalClinic.SelectedValue = mParticipant.Member.MedicalClinicID
                        Else
                            ucboMedicalClinic.SelectedIndex = -1
                            ucboMedicalClinic.SelectedIndex = -1
                        End If

                        If mParticipant.Member.MedicalProviderID <> Nothing Then
                            ucboMedicalProvider.SelectedValue = mParticipant.Member.MedicalProviderID
                        Else
                            ucboMedicalProvider.SelectedIndex = -1
                            ucboMedicalProvider.SelectedIndex = -1

                        End If
                    End If

                    ' Each Load call here comes before its matching Set call, so the local and
                    ' state use lists exist before values are applied to them.
                    AddControlsToHash()
                    LoadLocalUse()
                    SetLocalUse()
                    LoadStateUse()
                    SetStateUse()

                    LoadDuplicates()

                    ' Maps each hardship list item to a member field by its ExternalID, from "0"
                    ' for Hardship1Code through "5" for Hardship6Code. An item is selected when
                    ' its trimmed code is not empty. For example, a Hardship3Code of "  " leaves
                    ' item "2" unselected. Items with any other ExternalID are always deselected.
                    For intIndex = 0 To lstHardship.Items.Count - 1
                        blnSelected = False
                        Select Case CType(lstHardship.Items(intIndex), DictionaryListItem).ExternalID
                            Case "0"
                                blnSelected = (Not mParticipant.Member.Hardship1Code.Trim() = "")
                            Case "1"
                                blnSelected = (Not mParticipant.Member.Hardship2Code.Trim() = "")
                            Case "2"
                                blnSelected = (Not mParticipant.Member.Hardship3Code.Trim() = "")
                            Case "3"
                                blnSelected = (Not mParticipant.Member.Hardship4Code.Trim() = "")
                            Case "4"
                                blnSelected = (Not mParticipant.Member.Hardship5Code.Trim() = "")
                            Case "5"
                                blnSelected = (Not mParticipant.Member.Hardship6Code.Trim() = "")
                        End Select
                        lstHardship.SetSelected(intIndex, blnSelected)
                    Next
                    mLoadedDemo2 = True
                End If
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the third group of fields, and it needs both a participant and a household. Once
    ''' mLoadedDemo3 is True, later calls do nothing.
    ''' </summary>
    Public Sub LoadDemo3()
        Try
            If Not mParticipant Is Nothing AndAlso Not mParticipant.Household Is Nothing Then
                If Not mLoadedDemo3 Then
                    SetCorrespondencePreference()
                    SetLanguage1()
                    SetLanguage2()
                    SetMaritalStatus()
                    SetEducationLevels()
                    SetAuthRepRelationship()
                    SetAltRep1Relationship()
                    SetAltRep2Relationship()
                    chkNeedInterpreter.Checked = mParticipant.Household.IsInterpreterNeeded
                    SetRegisterToVote()
                    SetRepresentativeInformation()
                    If Not mParticipant.Member Is Nothing Then
                        ' Shows the application date as MM/dd/yyyy. When the member is missing or
                        ' the date is Date.MinValue, NotApplicable is shown instead.
                        If mParticipant.Member.ApplicationDate <> Date.MinValue Then
                            lblApplicationDateVal.Text = Format(mParticipant.Member.ApplicationDate, "MM/dd/yyyy")
                        Else
                            lblApplicationDateVal.Text = NotApplicable
                        End If
                    Else
                        lblApplicationDateVal.Text = NotApplicable
                    End If

                    SetTerminationInformation()
                    ' Shows the assigned priority code. NotApplicable is shown when there is no
                    ' certification, or when the code is Nothing or blank after trimming.
                    If Not mParticipant.Certification Is Nothing Then
                        If Not mParticipant.Certification.AssignedPriorityCode Is Nothing Then '---Check for null
                            If mParticipant.Certification.AssignedPriorityCode.Trim() <> "" Then
                                lblWICPriorityVal.Text = mParticipant.Certification.AssignedPriorityCode
                            Else
                                lblWICPriorityVal.Text = NotApplicable
                            End If
                        Else
                            lblWICPriorityVal.Text = NotApplicable
                        End If
                    Else
                        lblWICPriorityVal.Text = NotApplicable
                    End If

                    SetInEligibilityInformation()
                    SetWaitingListInformation()
                    mLoadedDemo3 = True
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the WIC status lookup from the local reference data into cboWICStatus with nothing
    ''' selected. The combo's value member is WicStatusCode, which LoadDemo1 later selects by.
    ''' </summary>
    Private Sub LoadWicStatuses()
        Dim objWicStatuses As New WicStatuses
        Dim root As LocalReferenceData
        Try
            ' The selection handler is detached during binding so that filling the list and
            ' clearing the selection do not trigger it. The Finally block reattaches it even when
            ' loading fails.
            RemoveHandler cboWICStatus.SelectedIndexChanged, AddressOf cboWICStatus_SelectedIndexChanged
            root = New LocalReferenceData
            root.GetData(LocalReferenceData.TableEnum.WicStatuses, WicStatusMapping.GetMappings, objWicStatuses, Nothing, False)
            ' When the lookup returns no rows, the combo's existing binding is left as it was.
            If objWicStatuses.Count > 0 Then
                With cboWICStatus

                    '"Remove all"
                    .BindingContext = New System.Windows.Forms.BindingContext

                    .DataSource = objWicStatuses
                    .DisplayMember = DescCol
                    .ValueMember = "WicStatusCode"
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            objWicStatuses = Nothing
            AddHandler cboWICStatus.SelectedIndexChanged, AddressOf cboWICStatus_SelectedIndexChanged
        End Try
    End Sub

    ''' <summary>
    ''' Loads the gender list into ucboGender and passes in the member's gender code. When there is
    ''' no member, Nothing is passed, and when there is no participant the method returns before
    ''' loading.
    ''' </summary>
    Private Sub LoadGender()
        Dim strGenderCode As Object = Nothing
        If mParticipant Is Nothing Then
            Exit Sub
        End If
        Try
            If mParticipant.Member IsNot Nothing Then
                strGenderCode = mParticipant.Member.GenderCode
            End If
            ucboGender.Load(LocalCache.Dictionary.DictionaryCategoryEnum.Genders, False, False, strGenderCode)
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            If strGenderCode IsNot Nothing Then
                strGenderCode = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Caches the state dictionary list in mStateCollection, sorted ascending by SortValue. It is
    ''' fetched only while the cache is Nothing, so later calls reuse the same list.
    ''' </summary>
    Private Sub LoadState()
        Try
            If mStateCollection Is Nothing Then
                mStateCollection = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.State, False, False)
                mStateCollection.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Binds the residency proof list, sorted by SortValue, and adds at most one extra row at index
    ''' 0 depending on business rules. The value handler is detached while binding and reattached in
    ''' Finally, even when the list is empty or loading fails.
    ''' </summary>
    Private Sub LoadResidencyProof()
        Dim ldiList As New DictionaryListItems
        Dim ldi As DictionaryListItem
        Dim ldi2 As DictionaryListItem
        Try
            RemoveHandler ucboResidencyProof.ValueChanged, AddressOf ucboResidencyProof_ValueChanged
            ldiList = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.ResidenceProof, False, False)
            ldiList.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            If ldiList.Count > 0 Then

                ' row for "** PENDING PROOF **" only
                If BusinessRules.GetCertLimitWithPendingResidencyProof > 0 And BusinessRules.GetClnAllowPendingProofResidency Then
                    ldi = New DictionaryListItem
                    ldi.Description = "** PENDING PROOF **"
                    ldi.ExternalID = BusinessRules.GetPendingResidencyProofValue
                    ldiList.Insert(0, ldi)
                ElseIf Not mParticipant.Member.InvokedByCGS Then
                    ' empty row
                    ldi2 = New DictionaryListItem
                    ldi2.Description = ""
                    ldi2.ExternalID = "X"
                    ldiList.Insert(0, ldi2)
                End If

                With ucboResidencyProof

                    '"Remove all"
                    .BindingContext = New System.Windows.Forms.BindingContext

                    .DataSource = ldiList
                    .ValueMember = ExtIDCol
                    .DisplayMember = DescCol

                    ' set drop down width
                    .DropDownWidth = ucboResidencyProof.CalculateDropdownWidth

                    ' No row is selected after binding, so LoadDemo1 decides the selection from
                    ' the member's proof code.
                    .SelectedRow = Nothing
                End With
                ' Inactive rows are hidden only after the data source is bound, because they have
                ' to exist in the list first.
                ucboResidencyProof.HideInactiveRows()
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            ldiList = Nothing
            AddHandler ucboResidencyProof.ValueChanged, AddressOf ucboResidencyProof_ValueChanged
        End Try
    End Sub

End Class
