' Copies the prescreen form's entries into a household object and a fresh member object, and
' handles the form's load and field-level events. SaveApplicant reads the controls and, through
' BusinessRules and the local service-site reference data, fills in staff assignment,
' pending-proof codes and issuance frequency; it fills mHousehold and mMember and leaves them for
' its caller. Load fills every lookup list and then calls Initialize while mLoadingForm and
' mUpdatingZIP are raised. The state, county, city and ZIP handlers trigger one another, and the
' mUpdatingZIP and mUpdatingCounty flags stop the ZIP from being cleared or refilled while one of
' them is driving another. The KeyPress handlers filter what can be typed into the name, address,
' state and comment boxes.
#Region " Imports "

Imports WIC.Common
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.Common.Enums
Imports WIC.Security
Imports WIC.Messages.AppStateListener
Imports WIC.ServiceAgents
Imports WIC.Reporting

Imports System.Text

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinSchedule

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Windows.Forms.TaskManager

#End Region

Partial Public Class frmPrescreenApplicant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Subs "
    ''' <summary>
    ''' Rebuilds the applicant from the controls. When HouseholdId is Nothing the household made at
    ''' load is replaced by a new one; otherwise the existing mHousehold is kept and its fields are
    ''' overwritten. mMember is always recreated. Most empty combo selections are stored as
    ''' String.Empty rather than Nothing.
    ''' </summary>
    Private Sub SaveApplicant()

        Try
            If HouseholdId Is Nothing Then
                mHousehold = New WIC.Participant.Household
            End If

            ' In Visual Basic, Nothing compares equal to String.Empty, so a Nothing HouseholdId
            ' skips this line and the new household keeps its default id.
            If HouseholdId <> String.Empty Then
                mHousehold.HouseholdId = HouseholdId
            End If
            mHousehold.Address = txtResidenceAddress.Text.Trim
            If cboResidenceCounty.SelectedValue IsNot Nothing Then
                mHousehold.CountyCode = CStr(cboResidenceCounty.SelectedValue)
            Else
                mHousehold.CountyCode = String.Empty
            End If
            If cboResidenceCity.SelectedValue IsNot Nothing Then
                ' The selected city item is cast to LocalMunicipality. Both the local and the
                ' legal municipality codes come from this same item, so SelectedIndex must point
                ' at a real item whenever SelectedValue is set.
                mHousehold.LocalMunicipalityCode = CType(cboResidenceCity.Items.Item(cboResidenceCity.SelectedIndex), LocalMunicipality).LocalMunicipalityId
            Else
                mHousehold.LocalMunicipalityCode = String.Empty
            End If
            If cboResidenceCity.SelectedValue IsNot Nothing Then
                mHousehold.LegalMunicipalityCode = CType(cboResidenceCity.Items.Item(cboResidenceCity.SelectedIndex), LocalMunicipality).LegalMunicipalityId
            Else
                mHousehold.LegalMunicipalityCode = String.Empty
            End If
            mHousehold.State = umeResidenceState.Text.Trim
            ' Raw mask mode returns only the typed characters without mask literals, so a padded
            ' ZIP such as 12345-0000 is stored as 123450000.
            mHousehold.Zip = umeResidenceZip.GetText(MaskMode.Raw).Trim
            mHousehold.MailAddress = txtMailingAddress.Text.Trim
            mHousehold.MailCity = txtMailingCity.Text.Trim
            mHousehold.MailState = umeMailingState.GetText(MaskMode.Raw).Trim
            mHousehold.MailZip = umeMailingZip.GetText(MaskMode.Raw).Trim
            mHousehold.AuthRepLastName = txtAuthRepLast.Text.Trim
            mHousehold.AuthRepFirstName = txtAuthRepFirst.Text.Trim
            mHousehold.AuthRepMiddleInitial = txtAuthRepMI.Text.Trim
            If ucboRelationshipRepresentative.Value IsNot Nothing Then
                mHousehold.AuthRepRelationship = ucboRelationshipRepresentative.Value.ToString()
            Else
                mHousehold.AuthRepRelationship = String.Empty
            End If
            If ucboMaritalStatus.Value IsNot Nothing Then
                mHousehold.AuthRepMaritalStatus = ucboMaritalStatus.Value.ToString
            Else
                mHousehold.AuthRepMaritalStatus = String.Empty
            End If
            If ucboEducationLevel.Value IsNot Nothing Then
                mHousehold.AuthRepEducationLevel = ucboEducationLevel.Value.ToString
            Else
                mHousehold.AuthRepEducationLevel = String.Empty
            End If
            If ucboRegisterToVote.Value IsNot Nothing Then
                mHousehold.AuthRepRegisterToVote = ucboRegisterToVote.Value.ToString
            Else
                mHousehold.AuthRepRegisterToVote = String.Empty
            End If
            If ucboHeardAboutWIC.Value IsNot Nothing Then
                mHousehold.LearnedOfWicCode = ucboHeardAboutWIC.Value.ToString()
            Else
                mHousehold.LearnedOfWicCode = String.Empty
            End If
            mHousehold.Telephone1 = umeTelephone1.GetText(MaskMode.Raw).Trim
            ' Both telephone comments are stored as typed, without the Trim applied to the other
            ' text fields.
            mHousehold.TelephoneCommentOne = txtComment1.Text
            mHousehold.Telephone2 = umeTelephone2.GetText(MaskMode.Raw).Trim
            mHousehold.TelephoneCommentTwo = txtComment2.Text

            If cboLanguage1.SelectedValue Is Nothing Then
                mHousehold.Language1Code = String.Empty
            Else
                mHousehold.Language1Code = CStr(cboLanguage1.SelectedValue)
            End If
            If chkLanguage1Read.Checked Then
                mHousehold.Language1Read = True
            Else
                mHousehold.Language1Read = False
            End If
            If chkLanguage1Spoken.Checked Then
                mHousehold.Language1Spoken = True
            Else
                mHousehold.Language1Spoken = False
            End If
            If cboLanguage2.SelectedValue Is Nothing Then
                mHousehold.Language2Code = ""
            Else
                mHousehold.Language2Code = CStr(cboLanguage2.SelectedValue)
            End If
            If chkLanguage2Read.Checked Then
                mHousehold.Language2Read = True
            Else
                mHousehold.Language2Read = False
            End If
            If chkLanguage2Spoken.Checked Then
                mHousehold.Language2Spoken = True
            Else
                mHousehold.Language2Spoken = False
            End If

            ' This line has no Else branch. With no preference selected, LanguagePreferenceCode
            ' keeps the value mHousehold already held.
            If cboCorrespondencePreference.SelectedValue IsNot Nothing Then
                mHousehold.LanguagePreferenceCode = CStr(cboCorrespondencePreference.SelectedValue)
            End If
            If chkNeedInterpreter.Checked Then
                mHousehold.IsInterpreterNeeded = True
            Else
                mHousehold.IsInterpreterNeeded = False
            End If

            ' A new Member is created on each call, so nothing from an earlier call carries over.
            ' HouseholdId is copied as it stands and may be Nothing for a new household.
            mMember = New WIC.Participant.Member
            mMember.HouseholdId = HouseholdId
            If mStateWicId IsNot Nothing Then
                mMember.StateWicId = mStateWicId
            End If
            mMember.LastName = txtLastName.Text.Trim
            mMember.FirstName = txtFirstName.Text.Trim
            mMember.MiddleInitial = txtMiddleInitial.Text.Trim
            ' The calendar combo reports an empty date as DBNull.Value. Assigning Nothing then
            ' gives DateOfBirth its type's default value.
            If Not uccDateOfBirth.Value Is DBNull.Value Then
                mMember.DateOfBirth = CType(uccDateOfBirth.Value, Date)
            Else
                mMember.DateOfBirth = Nothing
            End If
            If cboGender.SelectedValue IsNot Nothing Then
                mMember.GenderCode = CStr(cboGender.SelectedValue)
            Else
                mMember.GenderCode = String.Empty
            End If
            If cboWICCategory.SelectedValue IsNot Nothing Then
                mMember.WicStatusCode = CStr(cboWICCategory.SelectedValue)
            Else
                mMember.WicStatusCode = String.Empty
            End If

            ' The VOC fields are set only when the box is checked; unchecked leaves the new
            ' member's defaults. CertDueDate is set only if an end date was entered.
            If chkAppHasVOCDoc.Checked Then
                mMember.HasVocDocument = True
                mMember.HasValidCertification = True
                If uccVOCCertEndDate.Value IsNot DBNull.Value Then
                    mMember.CertDueDate = CType(uccVOCCertEndDate.Value, Date)
                End If
            End If

            If cboClinicAssigned.SelectedValue IsNot Nothing Then
                mMember.ClinicId = CStr(cboClinicAssigned.SelectedValue)
            Else
                mMember.ClinicId = String.Empty
            End If

            'Check if Application should be autoassigned
            If BusinessRules.GetClnDefaultStaffID() Then
                ' When the clinic default is on, the current staff member is assigned and any
                ' choice in cboStaffMember is ignored.
                mMember.UserProfileId = mCurrentStaff
            ElseIf cboStaffMember.SelectedValue IsNot Nothing Then
                mMember.UserProfileId = CStr(cboStaffMember.SelectedValue)
            Else
                mMember.UserProfileId = String.Empty
            End If
            ' CDate parses the label's displayed text. A value that is not a valid date throws
            ' here, and the exception is passed back to the caller.
            mMember.ApplicationDate = CDate(lblAppDatTimeValue.Text)
            mMember.AgencyId = mCurrentAgencyId

            'Save the Applicant Name as AuthRepName if there is no name entered as AuthRepName for a direct applicant
            If ((cboWICCategory.SelectedValue = WicStatusCode.Pregnant) Or (cboWICCategory.SelectedValue = WicStatusCode.NonBreastFeeding) Or (cboWICCategory.SelectedValue = WicStatusCode.BreastFeeding)) AndAlso txtAuthRepLast.Text.Trim.Length = 0 Then
                ' For the pregnant, breastfeeding and non-breastfeeding categories, a blank
                ' auth-rep last name means the applicant applies directly. These lines overwrite
                ' the auth-rep fields set above, including any first name or initial typed without
                ' a last name.
                mHousehold.AuthRepFirstName = mMember.FirstName
                mHousehold.AuthRepMiddleInitial = mMember.MiddleInitial
                mHousehold.AuthRepLastName = mMember.LastName
            End If

            'Save pending proofs default for members

            '------------------------------------------------------------------------
            ' If "Allow proof of residency pending" is set to true in ClinicDefault Table 
            ' save the member with residency proof as "-1", that denotes proof pending, 
            ' otherwise save as No Proof
            '------------------------------------------------------------------------
            If BusinessRules.GetClnAllowPendingProofResidency() = True Then
                mMember.ResidencyProofCode = "-1"
            Else
                mMember.ResidencyProofCode = "X"
            End If

            '------------------------------------------------------------------------
            ' If "Allow proof of ID pending" is set to true in ClinicDefault Table 
            ' save the member with ID proof as "-1", that denotes proof pending, 
            ' otherwise save as No Proof
            '------------------------------------------------------------------------
            If BusinessRules.GetClnAllowPendingProofId() = True Then
                mMember.IdentificationProofCode = "-1"
            Else
                mMember.IdentificationProofCode = "X"
            End If

            ' Race, ethnicity and tribe are copied only while the button is enabled. mRacialCode
            ' and mTribalCode are set outside this method; otherwise the new member keeps its
            ' defaults.
            If btnRaceEthnicity.Enabled Then
                mMember.RaceEthnicityCode = mRacialCode
                mMember.TribeCode = mTribalCode
            End If

            'Issuance Frequency : Default it to T for 90 days
            'The clinic should be assigned to the Applicant at this stage
            'Check what the Issuance frequency is for that clinic
            Dim strIssuanceFrequency As String = "T"
            ' Without a clinic selected, the frequency stays "T". With a clinic, all service sites
            ' are loaded, filtered to the selected site within the current agency, and the site's
            ' code is used only when exactly one site matches and its code is not empty. For
            ' example, zero or two matches leave "T".
            If cboClinicAssigned.SelectedValue IsNot Nothing Then
                Dim clinicstoSearch As Filters
                'Load All Service Sites for this agency
                Dim clinics As New ServiceSites
                Dim refData As LocalReferenceData
                Dim reSearchedClinics As New ServiceSites
                refData = New LocalReferenceData
                ' Fills the clinics collection from the local reference table of service sites by
                ' agency, using the service-site field mappings.
                refData.GetData(LocalReferenceData.TableEnum.ServiceSites_ByAgency, Mapping.ServiceSiteMapping.GetMappings(), clinics, Nothing, False)
                'Search the collection for the clinic assigned ID
                clinicstoSearch = New Filters
                clinicstoSearch.Add(New Filter("ServiceSiteId", OperatorType.Equals, cboClinicAssigned.SelectedValue), ComparerType.[And])
                clinicstoSearch.Add(New Filter("AgencyId", OperatorType.Equals, mCurrentAgencyId), ComparerType.[And])
                ' Both filters are joined with And, so a site must match the selected
                ' ServiceSiteId and mCurrentAgencyId. The result is cast back to ServiceSites.
                reSearchedClinics = CType(clinics.Search(clinicstoSearch), ServiceSites)
                refData = Nothing
                clinicstoSearch = Nothing
                If reSearchedClinics.Count = 1 Then
                    If reSearchedClinics(0).IssuanceFrequencyCode.ToString <> "" Then
                        strIssuanceFrequency = reSearchedClinics(0).IssuanceFrequencyCode
                    End If
                End If
            End If
            mMember.IssuanceFrequencyCode = strIssuanceFrequency
        Catch ex As Exception
            ' Any failure goes back to the caller; SaveApplicant shows no message itself.
            Throw ex
        End Try

    End Sub
#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' mHousehold is created before the Try, so the later handlers that test it, such as the ZIP
    ''' Leave check, find an object even if loading fails. mUpdatingZIP and mLoadingForm stay True
    ''' while the combos are filled, so the cascading handlers do not clear the ZIP. The lists are
    ''' loaded before Initialize runs.
    ''' </summary>
    Private Sub frmApplicantPrescreening_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Me.Cursor = Cursors.WaitCursor
        Dim resMgr As New ResourceManager
        mHousehold = New WIC.Participant.Household
        Try
            mUpdatingZIP = True
            mLoadingForm = True

            Me.Icon = resMgr.GetIcon(4032)

            umeIncomeCalculator.Appearance.Image = resMgr.GetImage(24)

            ' The state profile is fetched through the participant services agent before any
            ' lookup list is loaded.
            mStateProfile = Instance.ParticipantServicesAgent().GetStateProfile()

            LoadWicCategory()
            LoadGender()
            LoadHeardAboutWIC()
            LoadClinicAssigned()
            LoadStaffMember()
            LoadCorrespondencePreference()
            LoadLanguage1()
            LoadLanguage2()
            LoadAuthRepRelationship()
            LoadAuthRepMaritalStatus()
            LoadAuthRepEducationLevel()
            LoadAuthRepRegisterToVote()
            Initialize()
        Catch ex As Exception
            ' Loading errors go to HandleException with the form's caption instead of propagating
            ' out of Load. The Finally block still lowers both flags and restores the cursor.
            HandleException(ex, Me.Text)
        Finally
            mLoadingForm = False
            mUpdatingZIP = False
            resMgr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Setting Handled to True discards the keystroke, so only characters accepted by
    ''' IsSpecialCharacters or IsAlphaCharacter reach the box. AscW supplies the character code, and
    ''' the plain Or evaluates both checks.
    ''' </summary>
    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or _
        Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or _
        Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' The middle initial accepts only characters that IsAlphaCharacter allows.
    ''' </summary>
    Private Sub txtMiddleInitial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMiddleInitial.KeyPress
        e.Handled = Not Utilities.IsAlphaCharacter(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Address keystrokes are limited to what IsAddressValid accepts. The mailing address below
    ''' uses the same rule.
    ''' </summary>
    Private Sub txtResidenceAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtResidenceAddress.KeyPress
        e.Handled = Not Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' The residence state box accepts only characters that IsAlphaCharacter allows. Its
    ''' TextChanged handler acts once two or more characters are present.
    ''' </summary>
    Private Sub umeResidenceState_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeResidenceState.KeyPress
        e.Handled = Not Utilities.IsAlphaCharacter(AscW(e.KeyChar))
    End Sub

    Private Sub txtMailingAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingAddress.KeyPress
        e.Handled = Not Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    Private Sub txtMailingCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingCity.KeyPress
        e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or _
        Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Unlike the name boxes, the comment boxes also allow digits, through IsAlphanumeric.
    ''' </summary>
    Private Sub txtComment1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComment1.KeyPress
        e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or _
        Utilities.IsAlphanumeric(AscW(e.KeyChar)))
    End Sub

    Private Sub txtComment2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComment2.KeyPress
        e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or _
        Utilities.IsAlphanumeric(AscW(e.KeyChar)))
    End Sub

    Private Sub umeMailingState_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeMailingState.KeyPress
        e.Handled = Not Utilities.IsAlphaCharacter(AscW(e.KeyChar))
    End Sub

    ' Allow the use of Apostrophe inside the names
    Private Sub NameKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepLast.KeyPress, txtAuthRepFirst.KeyPress
        ' This filter is shared by both auth-rep name boxes. The Try sends any helper failure to
        ' HandleException, so it does not escape the key event.
        Try
            e.Handled = Not (Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or _
                                        Utilities.IsSpecialCharacters(AscW(e.KeyChar)))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving toward Cancel or OK skips all checks. A raw length of 5 or 9 runs the lookup, 6 to 8
    ''' shows a warning and returns focus, and 0 to 4 does nothing. A 5-digit entry is then padded,
    ''' so 12345 is looked up as typed and afterwards becomes 123450000.
    ''' </summary>
    Private Sub umeResidenceZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeResidenceZip.Leave
        Me.Cursor = Cursors.WaitCursor
        Try
            If btnCancel.Focused Or btnOK.Focused Then
                Exit Sub
            End If
            If Not mHousehold Is Nothing Then
                If umeResidenceZip.GetText(MaskMode.Raw).Length = 5 Or umeResidenceZip.GetText(MaskMode.Raw).Length = 9 Then
                    'Update City lookup and Zip code 
                    OnZipCodeChange()
                ElseIf umeResidenceZip.GetText(MaskMode.Raw).Length > 5 And umeResidenceZip.GetText(MaskMode.Raw).Length < 9 Then
                    'Zip code is there but not complete
                    MsgBox("The entry for ZIP code is invalid." & vbCrLf & "Please enter a complete ZIP code.", MsgBoxStyle.Exclamation, _
                        "Invalid ZIP code")
                    umeResidenceZip.Focus()
                End If
                If umeResidenceZip.GetText(MaskMode.Raw).Length = 5 Then
                    Dim bldZipCode As New StringBuilder
                    With bldZipCode
                        .Append(umeResidenceZip.GetText(MaskMode.Raw))
                        .Append("0000")
                    End With
                    umeResidenceZip.Text = bldZipCode.ToString
                    bldZipCode = Nothing
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Choosing a county enables the city list and reloads it, with mUpdatingCounty raised so the
    ''' city handler does not refill the ZIP. The household's saved legal municipality is then
    ''' reselected.
    ''' </summary>
    Private Sub cboResidenceCounty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResidenceCounty.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If cboResidenceCounty.SelectedIndex > -1 Then
                cboResidenceCity.Enabled = True
                lblCity.Enabled = True
                mUpdatingCounty = True
                LoadResidenceCity("")
                mUpdatingCounty = False
                ' Selection is by value. The check below handles a restore that leaves nothing
                ' selected, which clears the ZIP unless the change came from ZIP entry.
                ' mUpdatingCounty has already been lowered by this point.
                cboResidenceCity.SelectedValue = mHousehold.LegalMunicipalityCode
                If cboResidenceCity.SelectedValue Is Nothing And Not mUpdatingZIP And Not mUpdatingCounty Then
                    umeResidenceZip.Text = ""
                End If
            Else
                ' With no county, the city list is disabled. The ZIP is cleared and disabled only
                ' when the change did not start from ZIP entry.
                cboResidenceCity.Enabled = False
                lblCity.Enabled = False
                If Not mUpdatingZIP Then
                    umeResidenceZip.Text = ""
                    umeResidenceZip.Enabled = False
                    lblResidenceZip.Enabled = False
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Lowers the flag again even if LoadResidenceCity threw, so a failure cannot leave the
            ' city handler blocked.
            mUpdatingCounty = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboResidenceCity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResidenceCity.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Runs only for a city choice made while county and city are both selected and neither
            ' flag is raised. It enables the ZIP box and fills it through PopulateResidenceZIP.
            If cboResidenceCounty.SelectedIndex > -1 And cboResidenceCity.SelectedIndex > -1 And Not mUpdatingZIP And Not mUpdatingCounty Then
                umeResidenceZip.Enabled = True
                lblResidenceZip.Enabled = True
                PopulateResidenceZIP()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Two or more characters run OnStateCodeChange. Fewer characters clear and disable county and
    ''' city, which in turn raises the county handler's no-selection branch. The ZIP is cleared and
    ''' disabled only when no ZIP or county update is in progress.
    ''' </summary>
    Private Sub umeResidenceState_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeResidenceState.TextChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If umeResidenceState.Text.Trim.Length > 1 Then
                OnStateCodeChange()
            Else
                lblCounty.Enabled = False
                cboResidenceCounty.SelectedIndex = -1
                cboResidenceCounty.SelectedIndex = -1
                cboResidenceCounty.Enabled = False
                cboResidenceCity.SelectedIndex = -1
                cboResidenceCity.Enabled = False
                If Not mUpdatingZIP And Not mUpdatingCounty Then
                    umeResidenceZip.Text = ""
                    umeResidenceZip.Enabled = False
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboWICCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWICCategory.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The pregnant, breastfeeding and non-breastfeeding categories set gender by its
            ' display text to FemaleGenderName and lock it. Other categories unlock the box but
            ' keep its current value.
            If (cboWICCategory.SelectedValue = WicStatusCode.Pregnant) Or (cboWICCategory.SelectedValue = WicStatusCode.BreastFeeding) Or (cboWICCategory.SelectedValue = WicStatusCode.NonBreastFeeding) Then
                cboGender.Text = FemaleGenderName
                cboGender.Enabled = False
            Else
                cboGender.Enabled = True
            End If
            'Bug# 907
            'Removing the "Register to vote Question" When the Applicant Status is Child or Infant
            If cboWICCategory.SelectedValue = WicStatusCode.Child Or cboWICCategory.SelectedValue = WicStatusCode.Infant Then
                ' The register-to-vote box is only disabled, not cleared. SaveApplicant still
                ' reads its Value for a child or infant.
                ucboRegisterToVote.Enabled = False
            Else
                ucboRegisterToVote.Enabled = True
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub umeTelephone1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone1.GotFocus
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Pre-fills the area code only when the phone box is empty, then moves the caret to
            ' area-code length plus one. For a three-character area code, the caret goes to
            ' position 4.
            If umeTelephone1.GetText(MaskMode.Raw) = "" Then
                umeTelephone1.Text = mAreaCode
                umeTelephone1.Select(mAreaCode.Length + 1, 0)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub umeTelephone2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone2.GotFocus
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Same area-code pre-fill as the first phone box.
            If umeTelephone2.GetText(MaskMode.Raw) = "" Then
                umeTelephone2.Text = mAreaCode
                umeTelephone2.Select(mAreaCode.Length + 1, 0)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboLanguage1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage1.SelectedIndexChanged
        Try
            ' A chosen language enables its read and spoken boxes. Clearing the selection does not
            ' disable them, and SaveApplicant stores both checkbox states either way.
            If cboLanguage1.SelectedValue IsNot Nothing Then
                chkLanguage1Read.Enabled = True
                chkLanguage1Spoken.Enabled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboLanguage2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage2.SelectedIndexChanged
        Try
            ' Same enabling rule for the second language's read and spoken boxes.
            If cboLanguage2.SelectedValue IsNot Nothing Then
                chkLanguage2Read.Enabled = True
                chkLanguage2Spoken.Enabled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
