' Moves participant data between the demographics pages and the participant's member, household
' and certification records, fills read-only status labels, and enforces which WIC category
' changes are allowed. OnGetControlValues copies back only the pages whose loaded flags are set
' and hands the third page to GetDemographicsAdditionInfo2, while OnSetControlValues refills the
' first page through LoadDemo1. WicStatusChange checks a new cboWICStatus selection against the
' member's current code; a refused change records a broken rule and restores mSelectedWICStatus,
' and an accepted change can move the certification end date. CheckOtherMemberResProof4Cert
' fetches household members from the participant service and copies a recent residency proof onto
' the member. Most methods catch exceptions and pass them to the parent form's HandleException
' instead of rethrowing.
Imports System.Security.Principal
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.FoodInstruments
Imports WIC.Windows.Common.HaloSafe
Imports WIC.Participant
Imports WIC.LocalCache
Imports WIC.Calendar
Imports WIC.DirectDistribution
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.Rule


Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase

#Region "Methods"

    ''' <summary>
    ''' Both termination labels read NotApplicable when there is no certification or its
    ''' TerminationDate is unset. Otherwise the reason code is looked up as a dictionary description
    ''' and the date is formatted MM/dd/yyyy.
    ''' </summary>
    Private Sub SetTerminationInformation()

        Try

            If mParticipant.Certification Is Nothing Then
                lblTerminationReasonVal.Text = NotApplicable
                lblTerminationDateVal.Text = NotApplicable
            Else
                ' Comparing a Date with Nothing tests for the default Date value, so an unset
                ' termination date counts as no termination.
                If mParticipant.Certification.TerminationDate = Nothing Then
                    lblTerminationReasonVal.Text = NotApplicable
                    lblTerminationDateVal.Text = NotApplicable
                Else
                    lblTerminationReasonVal.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.CertificationTerminationReason, _
                                                                                    mParticipant.Certification.TerminationReasonCode, True)
                    lblTerminationDateVal.Text = Format(mParticipant.Certification.TerminationDate, "MM/dd/yyyy")
                End If
            End If

        Catch ex As Exception
            ' Errors go to the parent form's handler and are not rethrown. The cast requires the
            ' parent to be a DRALENIA.BPDS.Windows.Forms.Form.
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' The ineligibility labels show a reason and date only when the certification has an
    ''' ineligible date on or after the member's CertStartDate. Example: a CertStartDate on the 1st
    ''' and an IneligibleDate on the 10th of the same month shows the date. An IneligibleDate in the
    ''' month before shows NotApplicable, as does a missing certification or an unset date.
    ''' </summary>
    Private Sub SetInEligibilityInformation()

        Try

            If Not mParticipant.Certification Is Nothing Then
                ' The non-short-circuit And evaluates both sides, so mParticipant.Member must be
                ' set whenever a certification exists. A missing member throws, and the exception
                ' reaches the parent form's handler.
                If Not mParticipant.Certification.IneligibleDate = Nothing And _
                    mParticipant.Certification.IneligibleDate >= mParticipant.Member.CertStartDate Then

                    lblInEligibilityReasonVal.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.CertificationIneligibilityReason, _
                                                                                       mParticipant.Certification.IneligibleReasonCode, False)
                    lblInEligibilityDateVal.Text = Format(mParticipant.Certification.IneligibleDate, "MM/dd/yyyy")

                Else
                    lblInEligibilityReasonVal.Text = NotApplicable
                    lblInEligibilityDateVal.Text = NotApplicable
                End If
            Else
                lblInEligibilityReasonVal.Text = NotApplicable
                lblInEligibilityDateVal.Text = NotApplicable
            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Only the waiting-list begin-date label is set. With no member, or when now falls outside the
    ''' waiting-list range, it reads NotApplicable.
    ''' </summary>
    Private Sub SetWaitingListInformation()

        Try

            If Not mParticipant.Member Is Nothing Then
                ' The begin date shows only while now falls inside the waiting-list range.
                ' The end is compared against today's date without the time of day, so an end
                ' date held at midnight still matches for the whole of its own day.
                If Date.Now >= mParticipant.Member.WaitListBeginDate And Date.Today <= mParticipant.Member.WaitListEndDate Then
                    lblWaitingListBeginDateVal.Text = Format(mParticipant.Member.WaitListBeginDate, "MM/dd/yyyy")
                Else
                    lblWaitingListBeginDateVal.Text = NotApplicable
                End If
            Else
                lblWaitingListBeginDateVal.Text = NotApplicable
            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub

    ''' <summary>A participant given once the first page is set up fills it again (the folder clears its loaded flag first).</summary>
    Protected Overrides Sub OnSetControlValues()
        ' Pages two and three are not refilled here, and nothing loads until mInitDemo1 is set.
        If mInitDemo1 Then LoadDemo1()
    End Sub

    ''' <summary>
    ''' Copies the pages that are loaded (LoadDemo1, LoadDemo2, LoadDemo3 fill them) back into the
    ''' member, the household and the certification, field for field as those fill the controls.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()
        ' Nothing is copied without a participant and a member. The household and certification
        ' blocks below make their own Nothing checks.
        If mParticipant Is Nothing OrElse mParticipant.Member Is Nothing Then Exit Sub
        ' Each block runs only if its page was loaded, so controls on a page that was never shown
        ' cannot overwrite the record with their blank values.
        If mLoadedDemo1 Then
            With mParticipant.Member
                .LastName = txtLastName.Text
                .FirstName = txtFirstName.Text
                .MiddleInitial = txtMI.Text
                ' The Medicaid ID is left untouched while the business rule hides it.
                If Not BusinessRules.GetHideMedicaidID Then .MedicaidID = txtMedicaidID.Text
                ' An empty or invalid date keeps the stored birth date. Likewise, each combo below
                ' writes its code only when it has a value, so an empty combo never blanks a
                ' stored code.
                If IsDate(uccDateOfBirth.Value) Then .DateOfBirth = CDate(uccDateOfBirth.Value)
                If ucboGender.Value IsNot Nothing Then .GenderCode = ucboGender.Value.ToString
                If cboWICStatus.SelectedValue IsNot Nothing Then .WicStatusCode = CStr(cboWICStatus.SelectedValue)
                ' Raw mask mode returns only the typed characters, without mask literals, and the
                ' result is trimmed. The SSN is always written, so an empty mask stores an empty
                ' string.
                .SocialSecurityNumber = umeSocialSecurityNumber.GetText(UltraWinMaskedEdit.MaskMode.Raw).Trim
                If ucboResidencyProof.Value IsNot Nothing Then
                    .ResidencyProofCode = ucboResidencyProof.Value.ToString
                    ' The verified date comes from the form-held mResidencyVerifiedDate and is
                    ' written only together with a chosen residency proof.
                    .ResidencyVerifiedDate = mResidencyVerifiedDate
                End If
                If ucboIDProof.Value IsNot Nothing Then .IdentificationProofCode = ucboIDProof.Value.ToString
                ' The selected value is converted with CInt, so this list's value member must be
                ' numeric. The same holds for the medical home, clinic and provider lists on page
                ' two.
                If cboFixedNighttimeLocation.SelectedValue IsNot Nothing Then .FixedLocationId = CInt(cboFixedNighttimeLocation.SelectedValue)
                .MotherLastName = txtMaidenLast.Text
                .MotherFirstName = txtMaidenFirst.Text
                .MotherMiddleInitial = txtMotherMI.Text
                If cboClinicAssigned.SelectedValue IsNot Nothing Then .ClinicId = cboClinicAssigned.SelectedValue.ToString
                .HasFosterParents = chkLivingWithFosterParents.Checked
                ' The batch issuance flag is saved only while its checkbox is visible. Otherwise
                ' the stored flag is left alone.
                If chkBatchIssuance.Visible Then .IsBatchIssuance = chkBatchIssuance.Checked
            End With
            If mParticipant.Household IsNot Nothing Then
                With mParticipant.Household
                    .IsHomeless = chkHomeless.Checked
                    If IsDate(uccDateVerify.Value) Then .HomeLessVerifiedDate = CDate(uccDateVerify.Value)
                    .Address = txtResidenceAddress.Text
                    .IsMigrant = chkMigrant.Checked
                    .State = umeResidenceState.Text
                    ' With no selected item (index -1), the stored county or municipality code is
                    ' kept.
                    If cboResidenceCounty.SelectedIndex > -1 Then .CountyCode = cboResidenceCounty.SelectedValue.ToString
                    If cboResidenceCity.SelectedIndex > -1 Then .LocalMunicipalityCode = cboResidenceCity.SelectedValue.ToString
                    ' Zip and both telephone numbers are stored as raw mask text, trimmed, and are
                    ' always written even when empty.
                    .Zip = umeResidenceZip.GetText(UltraWinMaskedEdit.MaskMode.Raw).Trim
                    .MailAddress = txtMailAddress.Text
                    .MailCity = txtMailCity.Text
                    .MailState = umeMailState.Text
                    .MailZip = umeMailZip.GetText(UltraWinMaskedEdit.MaskMode.Raw).Trim
                    .Telephone1 = umeTelephone1.GetText(UltraWinMaskedEdit.MaskMode.Raw).Trim
                    .TelephoneCommentOne = txtComment1.Text
                    .Telephone2 = umeTelephone2.GetText(UltraWinMaskedEdit.MaskMode.Raw).Trim
                    .TelephoneCommentTwo = txtComment2.Text
                    .EmailAddress = txtEmail.Text.Trim
                End With
            End If
            ' Physical presence is written only once either radio button is checked. If neither is
            ' checked, both stored fields are left unchanged.
            If mParticipant.Certification IsNot Nothing AndAlso (radYes.Checked Or radNo.Checked) Then
                mParticipant.Certification.IsPhysicallyPresent = radYes.Checked
                ' The not-present reason is kept only when No is checked and a reason is chosen.
                ' Answering Yes, or No without a reason, stores an empty string.
                mParticipant.Certification.ReasonNotPresentCode = If(radNo.Checked AndAlso ucboReasonNotPresent.Value IsNot Nothing, ucboReasonNotPresent.Value.ToString, "")
            End If
        End If
        If mLoadedDemo2 Then
            ' How-heard is written only when there is a household and the combo has a value.
            If mParticipant.Household IsNot Nothing AndAlso ucboHowHeardWic.Value IsNot Nothing Then mParticipant.Household.LearnedOfWicCode = ucboHowHeardWic.Value.ToString
            With mParticipant.Member
                If ucboDisability.Value IsNot Nothing Then .DisabilityCode = ucboDisability.Value.ToString
                If ucboInsuranceType.Value IsNot Nothing Then .InsuranceTypeCode = ucboInsuranceType.Value.ToString
                If ucboMedicalHomeType.Value IsNot Nothing Then .MedicalHomeTypeCode = ucboMedicalHomeType.Value.ToString
                If cboMedicalHome.SelectedValue IsNot Nothing Then .MedicalHomeId = CInt(cboMedicalHome.SelectedValue)
                If ucboMedicalClinic.SelectedValue IsNot Nothing Then .MedicalClinicID = CInt(ucboMedicalClinic.SelectedValue)
                If ucboMedicalProvider.SelectedValue IsNot Nothing Then .MedicalProviderID = CInt(ucboMedicalProvider.SelectedValue)
            End With
        End If
        ' Page three writes only into the household, so it is skipped when there is none.
        ' GetDemographicsAdditionInfo2 does not check for that itself.
        If mLoadedDemo3 AndAlso mParticipant.Household IsNot Nothing Then GetDemographicsAdditionInfo2()
    End Sub

    ''' <summary>
    ''' Copies the page-three fields into mParticipant.Household, which must not be Nothing, or the
    ''' first write throws into the parent form's handler. Combos are written only while enabled: an
    ''' enabled empty combo clears its code to an empty string, and a disabled one leaves the stored
    ''' code untouched. Checkboxes and text boxes are always written.
    ''' </summary>
    Public Sub GetDemographicsAdditionInfo2()

        Try

            ' New fields on Demographics Pg2

            If ucboCorrespondencePreference.Enabled Then
                If ucboCorrespondencePreference.Value Is Nothing Then
                    mParticipant.Household.LanguagePreferenceCode = String.Empty
                Else
                    mParticipant.Household.LanguagePreferenceCode = ucboCorrespondencePreference.Value.ToString
                End If
            End If

            If ucboLanguage1.Enabled Then
                If ucboLanguage1.Value Is Nothing Then
                    mParticipant.Household.Language1Code = String.Empty
                Else
                    mParticipant.Household.Language1Code = ucboLanguage1.Value.ToString
                End If
            End If
            ' Read and spoken flags are saved even when the language combo is disabled.
            mParticipant.Household.Language1Read = chkLanguage1Read.Checked
            mParticipant.Household.Language1Spoken = chkLanguage1Spoken.Checked

            If ucboLanguage2.Enabled Then
                If ucboLanguage2.Value Is Nothing Then
                    mParticipant.Household.Language2Code = String.Empty
                Else
                    mParticipant.Household.Language2Code = ucboLanguage2.Value.ToString
                End If
            End If
            mParticipant.Household.Language2Read = chkLanguage2Read.Checked
            mParticipant.Household.Language2Spoken = chkLanguage2Spoken.Checked

            mParticipant.Household.IsInterpreterNeeded = chkNeedInterpreter.Checked

            If ucboMaritalStatus.Enabled Then
                If ucboMaritalStatus.Value Is Nothing Then
                    mParticipant.Household.AuthRepMaritalStatus = String.Empty
                Else
                    mParticipant.Household.AuthRepMaritalStatus = ucboMaritalStatus.Value.ToString
                End If
            End If

            If ucboEducationLevel.Enabled Then
                If ucboEducationLevel.Value Is Nothing Then
                    mParticipant.Household.AuthRepEducationLevel = String.Empty
                Else
                    mParticipant.Household.AuthRepEducationLevel = ucboEducationLevel.Value.ToString
                End If
            End If

            ' Register-to-vote takes the ExtIDCol cell of the selected grid row rather than the
            ' combo's Value. With no selected row, it stores an empty string.
            If ucboRegisterToVote.Enabled Then
                If ucboRegisterToVote.SelectedRow Is Nothing Then
                    mParticipant.Household.AuthRepRegisterToVote = ""
                Else
                    mParticipant.Household.AuthRepRegisterToVote = ucboRegisterToVote.SelectedRow.Cells(ExtIDCol).Value.ToString
                End If
            End If

            mParticipant.Household.AuthRepLastName = txtAuthRepLast.Text
            mParticipant.Household.AuthRepFirstName = txtAuthRepFirst.Text
            mParticipant.Household.AuthRepMiddleInitial = txtAuthRepMI.Text

            mParticipant.Household.AltRep1FirstName = txtAltAuthRepFirst.Text
            mParticipant.Household.AltRep1LastName = txtAltAuthRepLast.Text
            mParticipant.Household.AltRep1MiddleInitial = txtAltAuthRepMI.Text

            mParticipant.Household.AltRep2LastName = txtProxyLast.Text
            mParticipant.Household.AltRep2FirstName = txtProxyFirst.Text
            mParticipant.Household.AltRep2MiddleInitial = txtProxyMI.Text

            ' The three relationships are always written from whatever GetRelationship returns for
            ' each combo.
            mParticipant.Household.AuthRepRelationship = GetRelationship(ucboRelationshipRepresentative)
            mParticipant.Household.AltRep1Relationship = GetRelationship(ucboRelationshipAltRepresentative1)
            mParticipant.Household.AltRep2Relationship = GetRelationship(ucboRelationshipAltRepresentative2)

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a new FixedLocationListItem carrying the combo's typed text only when
    ''' mFixedLocationTextEntered is set. Otherwise, or if building the item throws, it returns
    ''' Nothing.
    ''' </summary>
    Private Function SetFixedLocation() As FixedLocationListItem

        Dim fixed As FixedLocationListItem = Nothing

        Try

            If mFixedLocationTextEntered Then 'only save a new fixed location if the user chose the option to enter a location
                fixed = New FixedLocationListItem
                fixed.Description = cboFixedNighttimeLocation.Text
            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            ' Assigning the result in Finally makes the function return fixed on every path,
            ' including after a handled exception.
            SetFixedLocation = fixed
        End Try

    End Function

    ' Make sure the state in Demographics has been entered in the VNR table
    Private Function VerifyState() As Boolean

        ' Returns True when the residence state text exactly matches the ExternalID of any entry
        ' in mStateCollection. With no match, an empty collection or a handled exception, the
        ' function returns the Boolean default False.
        Dim stateIndex As Integer

        Try

            For stateIndex = 0 To mStateCollection.Count - 1
                If mStateCollection(stateIndex).ExternalID = umeResidenceState.Text Then

                    VerifyState = True
                    Exit Function
                End If

            Next

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Function

    ''' <summary>
    ''' Checks a new WIC category against the member's current WicStatusCode. It does this only when
    ''' mIsCertified is set, mIsValidCertification is not, an item is selected and that item differs
    ''' from the current code. A refused change adds a field-level broken rule tagged with the
    ''' combo's Tag and puts the combo back to mSelectedWICStatus. Current codes not named in the
    ''' Select Case pass without checks.
    ''' </summary>
    Private Sub WicStatusChange()

        Try

            ' Determine if unallowed change happened

            If mIsCertified Then

                If Not mIsValidCertification Then
                    If cboWICStatus.SelectedIndex > -1 AndAlso mParticipant.Member.WicStatusCode <> CStr(cboWICStatus.SelectedValue) Then

                        ' memberStatusCode is the new selection, while
                        ' mParticipant.Member.WicStatusCode still holds the old one that the
                        ' Select Case branches on.
                        Dim memberStatusCode As String = CStr(cboWICStatus.SelectedValue)
                        Dim rm As New WIC.Common.ResourceManager

                        ' Can not change from Infant to Pregnant or Childs to Pregnant
                        ' Allow changes only from Breast Feeding category to Non-Breast feeding
                        Select Case mParticipant.Member.WicStatusCode
                            ' An infant or a child may not move to Pregnant, BreastFeeding or
                            ' NonBreastFeeding; any other target passes.
                            Case WicStatusCode.Infant
                                If memberStatusCode = WicStatusCode.Pregnant OrElse _
                                   memberStatusCode = WicStatusCode.BreastFeeding OrElse _
                                   memberStatusCode = WicStatusCode.NonBreastFeeding Then

                                    mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10690D), String.Empty, CStr(cboWICStatus.Tag))
                                    cboWICStatus.SelectedValue = mSelectedWICStatus     ' Decline change back to the previous value
                                End If

                            Case WicStatusCode.Child
                                If memberStatusCode = WicStatusCode.Pregnant OrElse _
                                   memberStatusCode = WicStatusCode.BreastFeeding OrElse _
                                   memberStatusCode = WicStatusCode.NonBreastFeeding Then

                                    mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10690D), String.Empty, CStr(cboWICStatus.Tag))
                                    cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value
                                End If
                            ' From BreastFeeding, only NonBreastFeeding is accepted. It must then
                            ' pass these checks in order: a certification that is valid, Modify or
                            ' Admin permission on RevockBreastfeedingStatus, an actual delivery
                            ' date where a VOC document exists, and an effective date other than
                            ' today.
                            Case WicStatusCode.BreastFeeding    ' Breastfeeding status
                                If Not memberStatusCode = WicStatusCode.NonBreastFeeding Then

                                    mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10036D), String.Empty, CStr(cboWICStatus.Tag))
                                    cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value
                                Else
                                    If memberStatusCode = WicStatusCode.NonBreastFeeding Then

                                        ' With no certification, this check and the later
                                        ' certification checks are skipped, and the change is kept
                                        ' without touching any end date.
                                        If (Not mParticipant.Certification Is Nothing) AndAlso Not mParticipant.Certification.IsValid Then

                                            mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10678D), String.Empty, CStr(cboWICStatus.Tag))
                                            cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value

                                        Else
                                            ' Check permission and inform user if permission is not enough for requested transition
                                            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.RevockBreastfeedingStatus) AndAlso _
                                               Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Admin, FeatureTypeEnum.RevockBreastfeedingStatus) Then

                                                ' User is not allowed to transit from BF to NBF - returns with broken rules
                                                mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10677D), String.Empty, CStr(cboWICStatus.Tag))
                                                cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value

                                            Else

                                                If Not mParticipant.Certification Is Nothing Then
                                                    ' User is ready to transit from BF to NBF 
                                                    ' Baby is not delivered yet - participant is not allowed to become non-breast feeding
                                                    If mParticipant.Certification.HasVocDocument AndAlso Not mParticipant.Postpartum Is Nothing AndAlso _
                                                       mParticipant.Postpartum.ActualDeliveryDate = Nothing Then

                                                        mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10036D), String.Empty, CStr(cboWICStatus.Tag))
                                                        cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value

                                                    ElseIf mParticipant.Certification.EffectiveDate = Date.Today Then

                                                        ' A certification that becomes effective today also
                                                        ' refuses the change.
                                                        mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10036D), String.Empty, CStr(cboWICStatus.Tag))
                                                        cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value
                                                    Else
                                                        ' Transition to the breast feeding status expires if BF not extended:
                                                        ' - 6 months of BF - compute last allowable date
                                                        '   Check, adjust for the end of month, then for the weekend and compare to the system date
                                                        If mParticipant.Certification.IsValid AndAlso Not mParticipant.Postpartum Is Nothing Then

                                                            ' Without a postpartum record, no last date is
                                                            ' computed and the change is kept with the end date
                                                            ' unchanged. The last date starts six months after
                                                            ' delivery: a delivery on the 15th gives the 15th
                                                            ' six months later. AddMonths clamps to the target
                                                            ' month's length, so a delivery on the 31st lands on
                                                            ' the 30th of a 30-day month.
                                                            Dim maxDate As Date = mParticipant.Postpartum.ActualDeliveryDate.AddMonths(6)
                                                            ' With CanCertifyTillEOM, the date moves to the last
                                                            ' day of its month. Example: the 15th of a 30-day
                                                            ' month adds 15 days to reach the 30th. When the day
                                                            ' already equals the month's length, the else branch
                                                            ' adds zero days.
                                                            If BusinessRules.CanCertifyTillEOM Then
                                                                Dim DaysInEndMonth As Integer = Date.DaysInMonth(maxDate.Year, maxDate.Month)
                                                                If DaysInEndMonth > maxDate.Day Then
                                                                    Dim LessDays As Integer = DaysInEndMonth - maxDate.Day
                                                                    maxDate = maxDate.AddDays(LessDays)
                                                                Else
                                                                    Dim OverDays As Integer = maxDate.Day - DaysInEndMonth
                                                                    maxDate = maxDate.AddDays(OverDays)
                                                                End If
                                                            End If
                                                            ' With CanEndCertificationBeforeWeekend, a Saturday
                                                            ' moves back one day and a Sunday back two, both
                                                            ' landing on the Friday before. The end-of-month
                                                            ' step runs first, so a month ending on a Sunday
                                                            ' gives the preceding Friday.
                                                            If BusinessRules.CanEndCertificationBeforeWeekend Then

                                                                If maxDate.DayOfWeek = DayOfWeek.Saturday Then
                                                                    maxDate = maxDate.AddDays(-1)
                                                                ElseIf maxDate.DayOfWeek = DayOfWeek.Sunday Then
                                                                    maxDate = maxDate.AddDays(-2)
                                                                End If
                                                            End If
                                                            ' Transition from BF to NBF status is allowed only before the last allowable date
                                                            If maxDate < Date.Today Then

                                                                ' A last date already in the past refuses the
                                                                ' change, while a last date equal to today still
                                                                ' passes.
                                                                mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10676D), String.Empty, CStr(cboWICStatus.Tag))
                                                                cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value

                                                            Else
                                                                ' On acceptance, the user is told the new end date
                                                                ' and Certification.EndDate becomes maxDate. A
                                                                ' stored mid-certification assessment, one with a
                                                                ' nonzero MidCertificationId, is flagged for
                                                                ' deletion; one with a zero ID is left alone.
                                                                MsgBox("Certification end date will change to " & Format(maxDate, "MM/dd/yyyy") & ".", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "WIC Category Change")
                                                                mParticipant.Certification.EndDate = maxDate
                                                                If Not mParticipant.MidCertificationAssessment Is Nothing Then
                                                                    If mParticipant.MidCertificationAssessment.MidCertificationId <> 0 Then
                                                                        mParticipant.MidCertificationAssessment.DeleteMidCertificationAssessmentRecord = True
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

                            ' From NonBreastFeeding, only BreastFeeding is accepted. Each refusal
                            ' exits at once, so reaching the end of this case means the change
                            ' stands. The checks mirror the other direction but compute no new end
                            ' date.
                            Case WicStatusCode.NonBreastFeeding    ' Non-Breastfeeding status

                                If memberStatusCode <> WicStatusCode.BreastFeeding Then

                                    mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10036D), String.Empty, CStr(cboWICStatus.Tag))
                                    cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value
                                    Exit Sub
                                End If

                                If memberStatusCode = WicStatusCode.BreastFeeding Then

                                    ' Either Modify or Admin access on RevockBreastfeedingStatus
                                    ' is enough to allow the change.
                                    If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.RevockBreastfeedingStatus) AndAlso _
                                       Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Admin, FeatureTypeEnum.RevockBreastfeedingStatus) Then

                                        ' User is not allowed to transit from NBF to BF - returns with broken rules
                                        mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10677D), String.Empty, CStr(cboWICStatus.Tag))
                                        cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value
                                        Exit Sub

                                    Else

                                        If (Not mParticipant.Certification Is Nothing) AndAlso Not mParticipant.Certification.IsValid Then

                                            mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10678D), String.Empty, CStr(cboWICStatus.Tag))
                                            cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value
                                            Exit Sub
                                        Else
                                            ' With no certification, the delivery and
                                            ' effective-date checks are skipped and the change is
                                            ' kept.
                                            If Not mParticipant.Certification Is Nothing Then
                                                ' User is ready to transit from NBF to BF
                                                ' Baby is not delivered yet - participant is not allowed to become breast feeding
                                                If mParticipant.Certification.HasVocDocument AndAlso Not mParticipant.Postpartum Is Nothing AndAlso _
                                                   mParticipant.Postpartum.ActualDeliveryDate = Nothing Then

                                                    mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10036D), String.Empty, CStr(cboWICStatus.Tag))
                                                    cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value
                                                    Exit Sub

                                                End If

                                                If mParticipant.Certification.EffectiveDate = Date.Today Then
                                                    mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10036D), String.Empty, CStr(cboWICStatus.Tag))
                                                    cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value
                                                    Exit Sub
                                                End If
                                            End If

                                        End If

                                    End If

                                End If

                                ' Once the change is accepted and the IsCreateMCAs rule is on, the
                                ' participant is flagged to recreate its mid-certification
                                ' assessment. It is also stamped with the staff member's identity
                                ' name, the current time as text and the machine ID.
                                If BusinessRules.IsCreateMCAs Then

                                    mParticipant.RecreateMidCertificationAssessmentRecord = True

                                    mParticipant.UserID = CType(ApplicationManager.CurrentStaffMember, IPrincipal).Identity.Name
                                    mParticipant.UserTimestamp = DateTime.Now.ToString
                                    mParticipant.MachineID = WIC.Common.Utilities.GetMachineId
                                End If

                            Case WicStatusCode.Pregnant
                                ' The outer check already ensures the new code differs from the
                                ' current one, so this test always holds here and every change
                                ' away from Pregnant is refused.
                                If memberStatusCode <> WicStatusCode.Pregnant Then

                                    mBrokenRules.Add(LevelTypeEnum.Field, rm.GetString(10036D), String.Empty, CStr(cboWICStatus.Tag))
                                    cboWICStatus.SelectedValue = mSelectedWICStatus    ' Decline change back to the previous value
                                End If
                        End Select
                    End If
                End If

            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Disables the county and city controls. The ZIP control is disabled too, unless mUpdatingZIP
    ''' or mUpdatingCounty is set.
    ''' </summary>
    Private Sub DisableCountyCity()

        Try

            EnableCounty(False, True)
            EnableCity(False, True)

            If Not mUpdatingZIP And Not mUpdatingCounty Then

                EnableZIP(False, True)
            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub


    ' The check should go through the all Members including the Participant on question (which was processed as a Member )
    ' If any Member in the household has a residencyProofCode other than Null then copy its data into the Participant record
    Private Sub CheckOtherMemberResProof4Cert()

        ' Copies a residency proof that another household member already has onto this member.
        ' Members come from the participant service agent by the member's HouseholdId and are
        ' filtered to those with a non-empty ResidencyProofCode, which can include the member
        ' itself. The one with the latest ResidencyVerifiedDate is used. If no member passes the
        ' filter, none of the OtherMember fields change.
        Dim householdMembers As Members

        Try
            householdMembers = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetHouseholdMembers(mParticipant.Member.HouseholdId)

            'Sort the members by First Name
            householdMembers.Sort("FirstName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            'search for Other members with residency proof not null
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters()
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ResidencyProofCode", DRALENIA.BPDS.DataAccess.OperatorType.NotEqual, String.Empty), DRALENIA.BPDS.DataAccess.ComparerType.And_)

            householdMembers = CType(householdMembers.Search(filters), Members)

            If householdMembers.Count > 0 Then
                mMostRecentResidencyProof = GetMostRecentValidResidencyProof(householdMembers)
                ' A proof is usable only if its verified date is a real date other than
                ' Date.MinValue, is at most DaysAllowed2CopyResidencyProof days old, and copying
                ' is enabled; otherwise the OtherMember fields are cleared. Example: with 30 days
                ' allowed, a proof verified 20 days ago is copied and one verified 40 days ago is
                ' cleared.
                If WIC.Common.Utilities.IsDate(CStr(mMostRecentResidencyProof.ResidencyVerifiedDate)) AndAlso mMostRecentResidencyProof.ResidencyVerifiedDate <> Date.MinValue Then

                    ' DateDiff counts calendar-day boundaries from the verified date to now.
                    ' CShort throws beyond 32767 days, and that exception lands in the handler.
                    If CShort(DateDiff(DateInterval.Day, mMostRecentResidencyProof.ResidencyVerifiedDate, Now)) <= BusinessRules.DaysAllowed2CopyResidencyProof AndAlso _
                       BusinessRules.IsCopyResidencyProofEnabled Then

                        ' A pending proof is copied only when its source member shares this
                        ' member's CertStartDate. Otherwise the OtherMember fields mirror the
                        ' member's own proof and date and are marked not selected.
                        If mMostRecentResidencyProof.ResidencyProofCode.Trim = BusinessRules.GetPendingResidencyProofValue Then

                            If mParticipant.Member.CertStartDate = mMostRecentResidencyProof.CertStartDate Then

                                ucboResidencyProof.Value = mMostRecentResidencyProof.ResidencyProofCode.Trim
                                mParticipant.Member.OtherMemberResidencyProofIsSelected = True
                                mParticipant.Member.OtherMemberResidencyProofCode = mMostRecentResidencyProof.ResidencyProofCode.Trim
                                mParticipant.Member.OtherMemberResidencyVerifiedDate = mMostRecentResidencyProof.ResidencyVerifiedDate

                            Else
                                mParticipant.Member.OtherMemberResidencyProofIsSelected = False
                                mParticipant.Member.OtherMemberResidencyProofCode = mParticipant.Member.ResidencyProofCode.Trim
                                mParticipant.Member.OtherMemberResidencyVerifiedDate = mParticipant.Member.ResidencyVerifiedDate

                            End If
                        Else
                            ' Any proof that is not pending is set on the combo and the
                            ' OtherMember fields and is marked selected.
                            ucboResidencyProof.Value = mMostRecentResidencyProof.ResidencyProofCode.Trim
                            mParticipant.Member.OtherMemberResidencyProofIsSelected = True
                            mParticipant.Member.OtherMemberResidencyProofCode = mMostRecentResidencyProof.ResidencyProofCode.Trim
                            mParticipant.Member.OtherMemberResidencyVerifiedDate = mMostRecentResidencyProof.ResidencyVerifiedDate
                        End If
                    Else
                        mParticipant.Member.OtherMemberResidencyProofIsSelected = False
                        mParticipant.Member.OtherMemberResidencyProofCode = Nothing
                        mParticipant.Member.OtherMemberResidencyVerifiedDate = Nothing
                    End If

                Else
                    mParticipant.Member.OtherMemberResidencyProofIsSelected = False
                    mParticipant.Member.OtherMemberResidencyProofCode = Nothing
                    mParticipant.Member.OtherMemberResidencyVerifiedDate = Nothing
                End If

            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.Text)
        Finally
            householdMembers = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns the record with the latest ResidencyVerifiedDate by sorting descending and taking
    ''' the first; a single record is returned without sorting. The collection must hold at least
    ''' one record, which the caller ensures with its Count check.
    ''' </summary>
    Public Function GetMostRecentValidResidencyProof(ByVal proofRecords As WIC.Participant.Members) As WIC.Participant.Member

        If proofRecords.Count > 1 Then
            proofRecords.Sort("ResidencyVerifiedDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
        End If

        Return proofRecords(0)


    End Function

    ''' <summary>
    ''' Returns True only when the Certifications collection has entries and the member's
    ''' CertificationId is positive. There is no handler here, so a missing collection or member
    ''' throws to the caller.
    ''' </summary>
    Private Function HasPreviousCertification() As Boolean

        Dim found As Boolean = False

        If mParticipant.Certifications.Count > 0 AndAlso _
            Me.Participant.Member.CertificationId > 0 Then

            found = True
        End If

        Return found

    End Function

#End Region

End Class
