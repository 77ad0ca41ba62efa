' Validates the health-information entries that apply to the participant's current WIC status and
' gathers every failure into mBrokenRules. After a write-permission check and a reset of that
' list, it checks the child/infant, pregnancy and postpartum fields in turn. Only those checks are
' skipped when the certification has a VOC document; otherwise household smoking and the deeper
' status-specific verification follow. Pregnant and postpartum participants have the control
' values pushed into the business object, its own Verify run, and its rules merged in. Any rule
' left at the end is thrown as one FormVerificationException; with none, mPassedVerification is
' set.
Imports WIC.Common
Imports WIC.Security.SecurityManager
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Windows
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Windows.Participant.Common
Imports WIC.Charting
Imports System.Net
Imports WIC.Windows
Imports WIC.Windows.Common.Utilities

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region "Public Methods & Functions"

#Region "Verification"

    ''' <summary>
    ''' Verify Control Values
    ''' </summary>
    ''' <remarks>Raises Events if Verify Passed or Failed</remarks>
    Public Sub Verify( _
            Optional ByVal verifyHHSmoking As Boolean = True)

        ' Cannot Verify User Control if NO Security Permissions for that Control
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                    WIC.Security.AccessLevelTypeEnum.Write, WIC.Security.FeatureTypeEnum.ParticipantData) Then Return

        ' A FormVerificationException from a helper or business-object call jumps straight to the
        ' Catch below, so checks after the throwing call are skipped, but its rules still reach
        ' the final count and throw.
        Try
            'Web brokenrules and local broken rules that is added in the validation section are not cleared.
            'Clearing this as discaded in web code
            mBrokenRules.Clear()


            ' Every field check in this block first tests Enabled and, for dates, IsDate, so
            ' disabled or blank controls never add a rule here; required-ness is handled
            ' separately.
            If mWicStatusCode = Enums.WicStatusCode.Child OrElse mWicStatusCode = Enums.WicStatusCode.Infant Then
                'Verify Child
                ' Verify Birth Facility
                If (Not mParticipant.Member.HasFosterParents) AndAlso cboBirthFacility.Enabled AndAlso cboBirthFacility.SelectedIndex = -1 _
                         AndAlso IsRequired("BirthFacility", mWicStatus, mIsVocCertification) Then
                    ' Resource 10041 is a message template whose "{Control Label}" placeholder is
                    ' replaced with the label's text, so the message names the field as shown on
                    ' screen; the last argument is the key used to match the rule to its field.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10041).Replace("{Control Label}", lblBirthFacility.Text), "", "BirthFacility")
                End If

                ' Verify TV Video Viewing
                If ucboTVVideoViewing.Enabled AndAlso ucboTVVideoViewing.Value Is Nothing Then
                    ' Value Is Nothing means no item has been chosen in the combo.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10041).Replace("{Control Label}", lblTVVideoViewing.Text), "", "Tvvideo")
                End If

                ' Verify Child Date Food Package 3 Verified
                If uccFoodPkg3VerifiedChild.Enabled AndAlso IsDate(uccFoodPkg3VerifiedChild.Value) Then
                    ' The comparison is exact, so a date entered on an earlier day fails when
                    ' verification is run again on a later day.
                    If uccFoodPkg3VerifiedChild.Value <> Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Food Package III Verified must be equal to today.", "", "DateVerifiedChild")
                    End If
                End If

                ' Verify Breastfeeding Date Verified
                If uccDateBreastfeedingVerified.Enabled AndAlso IsDate(uccDateBreastfeedingVerified.Value) Then
                    ' Each date in this group is tested first against today and only then against
                    ' the member's birth date; because of the ElseIf a field gets at most one of
                    ' the two rules, and a missing birth date skips the lower-bound test entirely.
                    If uccDateBreastfeedingVerified.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Breastfeeding Verified must be equal to or less than today.", "", "DateBreastfeedingVerified")
                    ElseIf IsDate(mParticipant.Member.DateOfBirth) AndAlso uccDateBreastfeedingVerified.Value < mParticipant.Member.DateOfBirth Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Breastfeeding Verified must be equal to or greater than the member's birth date.", "", "DateBreastfeedingVerified")
                    End If
                End If

                ' Verify Start Breastfeeding Date
                If uccBreastfeedStartDate.Enabled AndAlso IsDate(uccBreastfeedStartDate.Value) Then
                    If uccBreastfeedStartDate.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Breastfeeding Began must be equal to or less than today.", "", "BreastfeedStartDate")
                    ElseIf IsDate(mParticipant.Member.DateOfBirth) AndAlso uccBreastfeedStartDate.Value < mParticipant.Member.DateOfBirth Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Breastfeeding Began must be equal to or greater than the member's birth date.", "", "BreastfeedStartDate")
                    End If
                End If

                ' Verify End Breastfeeding Date
                If uccBreastfeedEndDate.Enabled AndAlso IsDate(uccBreastfeedEndDate.Value) Then
                    If uccBreastfeedEndDate.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Breastfeeding End must be equal to or less than today.", "", "BreastfeedEndDate")
                    ElseIf IsDate(mParticipant.Member.DateOfBirth) AndAlso uccBreastfeedEndDate.Value < mParticipant.Member.DateOfBirth Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Breastfeeding End must be equal to or greater than the member's birth date.", "", "BreastfeedEndDate")
                    End If
                End If

                ' The start-after-end rule is only checked when Breastfeeding Now is unchecked and
                ' both dates hold valid dates; it is keyed to BreastfeedStartDate, so that field
                ' can carry two rules at once.
                If uccBreastfeedStartDate.Enabled AndAlso (Not chkBreastfeedingNow.Checked) AndAlso (uccBreastfeedStartDate.Enabled AndAlso uccBreastfeedEndDate.Enabled) _
                        AndAlso IsDate(uccBreastfeedStartDate.Value) AndAlso IsDate(uccBreastfeedEndDate.Value) Then
                    If uccBreastfeedStartDate.Value > uccBreastfeedEndDate.Value Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Breastfeeding Began cannot come after the Date Breastfeeding End.", "", "BreastfeedStartDate")
                    End If
                End If

                ' Verify Date Supplemental Feeding Began
                If uccDateSupplementalFeedingBegan.Enabled AndAlso IsDate(uccDateSupplementalFeedingBegan.Value) Then
                    If uccDateSupplementalFeedingBegan.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Supplemental Feeding Began must be equal to or less than today.", "", "DateSupplementalFeedingBegan")
                    ElseIf IsDate(mParticipant.Member.DateOfBirth) AndAlso uccDateSupplementalFeedingBegan.Value < mParticipant.Member.DateOfBirth Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Supplemental Feeding Began must be equal to or greater than the member's birth date.", "", "DateSupplementalFeedingBegan")
                    End If
                End If

                ' Verify Date Solids Were Introduced
                If uccDateSolidsWereIntroduced.Enabled AndAlso IsDate(uccDateSolidsWereIntroduced.Value) Then
                    If uccDateSolidsWereIntroduced.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Solids Were Introduced must be equal to or less than today.", "", "DateSolidsWereIntroduced")
                    ElseIf IsDate(mParticipant.Member.DateOfBirth) AndAlso uccDateSolidsWereIntroduced.Value < mParticipant.Member.DateOfBirth Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Solids Were Introduced must be equal to or greater than the member's birth date.", "", "DateSolidsWereIntroduced")
                    End If
                End If

                ' Verify Birth Weight Ranges
                If umeBirthWeightLbs.Enabled AndAlso IsNumeric(umeBirthWeightLbs.Text) AndAlso umeBirthWeightLbs.Value > MaximumLbs Then
                    ' Only the upper bound against MaximumLbs is tested; the IsNumeric guard keeps
                    ' blank or non-numeric text from reaching the Value comparison. This rule is
                    ' keyed by the control's Tag rather than a literal name.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Birth Weight Lbs range is 0 to 40.", "", umeBirthWeightLbs.Tag)
                End If

                ' Ounces stop at 15 because 16 ounces make a pound; as with pounds, only the upper
                ' bound is checked.
                If umeBirthWeightOzs.Enabled AndAlso IsNumeric(umeBirthWeightOzs.Text) AndAlso umeBirthWeightOzs.Value > 15 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Birth Weight Ozs range is 0 to 15.", "", umeBirthWeightOzs.Tag)
                End If

                ' Verify Birth Height Ranges
                If umeBirthHeightIn.Enabled AndAlso IsNumeric(umeBirthHeightIn.Text) Then
                    ' Unlike the weight fields, inches are checked on both sides: zero or anything
                    ' above MaximumIns fails.
                    If umeBirthHeightIn.Value < 1 OrElse umeBirthHeightIn.Value > MaximumIns Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Birth Height In range is 1 to 99.", "", "BirthHeightIn")
                    End If
                End If

                ' Eighths of an inch stop at 7 because 8/8 is a whole inch that belongs in the
                ' inches field.
                If umeBirthHeight8ths.Enabled AndAlso IsNumeric(umeBirthHeight8ths.Text) AndAlso umeBirthHeight8ths.Value > 7 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Birth Height 8ths range is 0 to 7.", "", "BirthHeight8ths")
                End If

                ' Verify Gestation Weeks Range
                If umeGestationWeeks.Enabled AndAlso IsNumeric(umeGestationWeeks.Text) Then
                    ' Both ends are checked, so 0 weeks and anything above MaximumGestationWeeks
                    ' fail.
                    If umeGestationWeeks.Value < 1 OrElse umeGestationWeeks.Value > MaximumGestationWeeks Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Gestation Weeks must be between 1 and 45.", "", "GestationWeeks")
                    End If
                End If

                ' Verify Mother's Birth Date
                If uccMotherBirthDate.Enabled Then
                    ' A valid mother's birth date must be strictly before today and give an age of
                    ' at least WICMotherMinimumAge years via GetAgeInYears; a date equal to today
                    ' fails the first test before the age test is reached.
                    If IsDate(uccMotherBirthDate.Value) Then
                        If uccMotherBirthDate.Value >= Date.Today Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Mother's Birth Date must be less than today.", "", "MothersBirthDate")
                        ElseIf WIC.Common.Utilities.GetAgeInYears(uccMotherBirthDate.Value, Date.Today) < WICMotherMinimumAge Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Invalid date entered. A woman on WIC must be at least 10 years old.", "", "MothersBirthDate")
                        End If
                    Else
                        ' A blank or invalid mother's birth date is only required when the Mother
                        ' On WIC box is enabled and checked; resource 10032 is the template used
                        ' for this required-field message.
                        If chkMotherOnWic.Enabled AndAlso chkMotherOnWic.Checked Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10032).Replace("{Control Label}", lblMotherBirthDate.Text), "", "MothersBirthDate")
                        End If
                    End If
                End If

                ' The cut-off for Breastfeeding Now depends on the mode. In the certification
                ' script, the rule fires once the first birthday has been reached: if the birthday
                ' was yesterday, DateOfBirth.AddYears(1) is at or before Date.Now and rule 5125 is
                ' added.
                If Mode = ModeEnum.CertGuidedScript Then
                    If chkBreastfeedingNow.Checked AndAlso mParticipant.Member.DateOfBirth.AddYears(1) <= Date.Now Then
                        Dim BreastfeedingNowError As Integer = 5125
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(BreastfeedingNowError), "", "BreastfeedingNow")
                        ' The checkbox is re-enabled so the user can clear the flagged value
                        ' before verifying again.
                        chkBreastfeedingNow.Enabled = True
                    End If
                ElseIf Mode = ModeEnum.ParticipantFolder Then
                    ' In the participant folder the rule fires once the child is 13 months old, or
                    ' when the first birthday falls on or before the certification effective date
                    ' even though the child is not yet 13 months old today.
                    If chkBreastfeedingNow.Checked AndAlso (mParticipant.Member.DateOfBirth.AddMonths(13) <= Date.Now OrElse _
                        Not IsNothing(mParticipant.Certification) AndAlso Not IsNothing(mParticipant.Certification.EffectiveDate) _
                        AndAlso mParticipant.Member.DateOfBirth.AddYears(1) <= mParticipant.Certification.EffectiveDate) Then
                        Dim BreastfeedingNowError As Integer = 5125
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(BreastfeedingNowError), "", "BreastfeedingNow")
                        ' Within this branch Mode is already ParticipantFolder, so the box is
                        ' disabled when the application runs in Web or Mobile mode and enabled
                        ' otherwise.
                        chkBreastfeedingNow.Enabled = Not ((WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Web Or WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Mobile) AndAlso _
                                       Mode = ModeEnum.ParticipantFolder)
                    End If
                End If

            End If

            ' Pregnant, breastfeeding and non-breastfeeding statuses share the delivery, LMP and
            ' Food Package III date checks below.
            If mWicStatusCode = Enums.WicStatusCode.Pregnant OrElse mWicStatusCode = Enums.WicStatusCode.BreastFeeding _
              OrElse mWicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then

                ' Verify Expected Delivery Date
                If uccExpectedDeliveryDate.Enabled AndAlso IsDate(uccExpectedDeliveryDate.Value) AndAlso uccExpectedDeliveryDate.Value < Date.Today Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Expected Delivery Date must be equal to or greater than today.", "", "ExpectedDeliveryDate")
                End If

                ' Verify LMP Start Date
                If uccLMPStartDate.Enabled AndAlso IsDate(uccLMPStartDate.Value) Then
                    ' The LMP date may not be in the future or more than 280 days back: a date 280
                    ' days ago gives DateDiff 280 and passes, while 281 days ago fails.
                    If uccLMPStartDate.Value > Date.Today OrElse DateDiff(DateInterval.Day, uccLMPStartDate.Value, Date.Today) > 280 Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "The LMP Date must be less than today and within 280 days prior to today.", "", "LMPStartDate")
                    End If
                End If

                ' Verify Date Food Package 3 Verified
                If uccFoodPkg3VerifiedPregnancy.Enabled AndAlso IsDate(uccFoodPkg3VerifiedPregnancy.Value) AndAlso uccFoodPkg3VerifiedPregnancy.Value <> Date.Today Then
                    ' As with the child field, the pregnancy Food Package III date must be exactly
                    ' today.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Food Package III Verified must be equal to today.", "", "DateVerifiedPregnancy")
                End If

            End If


            ' Verify Postpartum Info
            If mWicStatusCode = Enums.WicStatusCode.NonBreastFeeding OrElse _
                mWicStatusCode = Enums.WicStatusCode.BreastFeeding Then

                ' Verify Actual Delivery Date
                If uccActualDeliveryDate.Enabled AndAlso IsDate(uccActualDeliveryDate.Value) Then
                    ' The actual delivery date follows the same today/birth-date pattern as the
                    ' child dates, but its rules are keyed by the control's Tag.
                    If uccActualDeliveryDate.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Actual Delivery Date must be equal to or less than today.", "", uccActualDeliveryDate.Tag)
                    ElseIf IsDate(mParticipant.Member.DateOfBirth) AndAlso uccActualDeliveryDate.Value < mParticipant.Member.DateOfBirth Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Actual Delivery Date must be equal to or greater than the member's birth date.", "", uccActualDeliveryDate.Tag)
                    End If
                End If

                ' Verify Hospital Discharge Date
                If uccHospitalDischargeDate.Enabled AndAlso IsDate(uccHospitalDischargeDate.Value) Then
                    ' Same pattern for the discharge date: a future date fails first, and only
                    ' otherwise is it compared with the member's birth date.
                    If uccHospitalDischargeDate.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "The Hospital Discharge Date must be less than or equal to today's date.", "", uccHospitalDischargeDate.Tag)
                    ElseIf IsDate(mParticipant.Member.DateOfBirth) AndAlso uccHospitalDischargeDate.Value < mParticipant.Member.DateOfBirth Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Hospital Discharge Date must be equal to or greater than the member's birth date.", "", uccHospitalDischargeDate.Tag)
                    End If
                End If

                ' Verify Date Food Package 3 Verified
                If uccFoodPkg3Verified.Enabled AndAlso IsDate(uccFoodPkg3Verified.Value) AndAlso uccFoodPkg3Verified.Value <> Date.Today _
                    Then
                    ' The postpartum Food Package III date uses its own key, DateVerified,
                    ' distinct from the child and pregnancy keys.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Food Package III Verified must be equal to today.", "", "DateVerified")
                End If

            End If

            ' Verify Pregnant Currently Breastfeeding
            If mWicStatusCode = Enums.WicStatusCode.Pregnant Then
                ' When a pregnant participant is breastfeeding an infant or a child, the
                ' breastfeeding verified date becomes required.
                If (chkCurrentlyBFInfantPregnancy.Enabled AndAlso chkCurrentlyBFInfantPregnancy.Checked) OrElse _
                     (chkCurrentlyBFChildPregnancy.Enabled AndAlso chkCurrentlyBFChildPregnancy.Checked) Then

                    ' The date rule only fires when its own control is enabled and holds no valid
                    ' date.
                    If uccBFVerifiedDatePregnancy.Enabled AndAlso (Not IsDate(uccBFVerifiedDatePregnancy.Value)) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10032).Replace("{Control Label}", lblDateBFVerified.Text), "", uccBFVerifiedDatePregnancy.Tag)
                    End If

                End If

                If (chkCurrentlyBFInfantPregnancy.Enabled AndAlso chkCurrentlyBFInfantPregnancy.Checked) AndAlso uccBFVerifiedDatePregnancy.Enabled Then
                    ' No selection and the value "4" are both treated as a missing breastfeeding
                    ' amount; this check only applies for an infant, not a child.
                    If cboBFAmtDuringPreg.SelectedValue Is Nothing OrElse cboBFAmtDuringPreg.SelectedValue = "4" Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10032).Replace("{Control Label}", lblBFAmount.Text), "", cboBFAmtDuringPreg.Tag)
                    End If
                End If
            End If

            ' Skip the remaining verification if the Certification has a VOC Document
            If mParticipant.Certification Is Nothing OrElse Not mParticipant.Certification.HasVocDocument Then

                ' Household smoking is only required when the service site cannot issue EBT.
                If Not mServiceSite.CanIssueEbt Then

                    ' Verify Household Smoking
                    Dim checkChild As Boolean = True

                    ' When a child object exists, only the child smoking combo is checked, and
                    ' only if the caller left verifyHHSmoking True; the postpartum and pregnancy
                    ' smoking checks do not consult that parameter.
                    If Not mParticipant.Child Is Nothing Then
                        If verifyHHSmoking AndAlso ucboHouseholdSmokingChild.Enabled AndAlso ucboHouseholdSmokingChild.SelectedRow Is Nothing Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10041).Replace("{Control Label}", lblHouseholdSmokingChild.Text), "", "HouseholdSmokingChild")
                        End If
                    Else
                        'check postpartum
                        If mParticipant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding OrElse _
                            mParticipant.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
                            ' The postpartum and pregnancy smoking checks branch on the member's
                            ' own WicStatusCode and run only when the matching Postpartum or
                            ' Pregnancy object exists.
                            If Not Me.mParticipant.Postpartum Is Nothing Then
                                ' Verify Smoking Postpartum
                                If (ucboHouseholdSmokingPostpartum.Enabled AndAlso ucboHouseholdSmokingPostpartum.SelectedRow Is Nothing) Then
                                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10041).Replace("{Control Label}", lblHouseholdSmokingPostpartum.Text), "", "HouseholdSmokingPostpartum")
                                End If
                            End If


                            'check pregnancy
                        ElseIf mParticipant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then
                            If (Not Me.mParticipant.Pregnancy Is Nothing) Then
                                ' Verify Household Smoking Pregnancy
                                If ucboHouseholdSmokingPregnancy.Enabled AndAlso ucboHouseholdSmokingPregnancy.SelectedRow Is Nothing _
                                        AndAlso True = checkChild Then
                                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10041).Replace("{Control Label}", lblHouseholdSmokingPregnancy.Text), "", "HouseholdSmokingPregnancy")
                                End If
                            End If
                        End If
                    End If
                End If

                ' Deeper verification by status; children and infants are handed to
                ' VerifyChildInfo.
                If mWicStatusCode = Enums.WicStatusCode.Child OrElse mWicStatusCode = Enums.WicStatusCode.Infant Then

                    VerifyChildInfo()

                ElseIf mWicStatusCode = Enums.WicStatusCode.Pregnant Then

                    ' In view-only mode the pregnancy fields are checked inline as required
                    ' fields, and control values are not copied into the business object.
                    If IsViewOnly Then
                        If uccActualDeliveryDate.Enabled Then
                            ' Either Nothing or DBNull counts as an empty actual delivery date
                            ' here, while the two checks that follow count only DBNull as empty.
                            If uccActualDeliveryDate.Value Is Nothing OrElse uccActualDeliveryDate.Value Is DBNull.Value Then
                                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10032).Replace("{Control Label}", lblActualDeliveryDate.Text), "", "ActualDeliveryDate")
                            End If
                        End If

                        If uccExpectedDeliveryDate.Enabled AndAlso uccExpectedDeliveryDate.Value Is DBNull.Value Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10032).Replace("{Control Label}", lblExpectedDelivery.Text), "", "ExpectedDeliveryDate")
                        End If

                        If uccLMPStartDate.Enabled AndAlso uccLMPStartDate.Value Is DBNull.Value Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10032).Replace("{Control Label}", lblLMPStartDate.Text), "", "LMPStartDate")
                        End If

                        ' The pregnancy Food Package III date is only required when Requires Food
                        ' Package III is enabled and checked; a DBNull value or blank text both
                        ' count as missing.
                        If chkRequiresFoodPkg3Pregnancy.Enabled AndAlso chkRequiresFoodPkg3Pregnancy.Checked Then
                            If uccFoodPkg3VerifiedPregnancy.Enabled Then
                                If uccFoodPkg3VerifiedPregnancy.Value Is DBNull.Value OrElse uccFoodPkg3VerifiedPregnancy.Text.Trim.Length = 0 Then
                                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, mResourceManager.GetString(10032).Replace("{Control Label}", lblFoodPkg3VerifiedPregnancy.Text), "", "DateVerifiedPregnancy")
                                End If
                            End If
                        End If

                        If umeDatePrenatalCareBegan.Enabled Then
                            ' The masked prenatal-care text is stripped of its slashes and
                            ' trimmed, so an untouched mask counts as blank; blank is only a rule
                            ' when Has Not Yet Received Prenatal Care is unchecked.
                            If umeDatePrenatalCareBegan.Text.Replace("/", "").Trim.Length = 0 _
                               AndAlso Not chkHasNotYetReceivedPrenatalCare.Checked Then
                                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "The Date Prenatal Care Began must be between the participants Last Menstrual Period Start Date and the Expected Delivery Date.", "", "DatePrenatalCareBegan")
                            ElseIf IsDate(ConvertDate(umeDatePrenatalCareBegan.Text)) Then
                                ' The allowed window runs from the first day of the LMP month up
                                ' to the Expected Delivery Date. The lower bound is built as a
                                ' "month/1/year" string and converted with CDate, so an LMP on the
                                ' 17th still allows a prenatal-care date on the 1st of that month.
                                ' The window is only checked when both bounds hold valid dates.
                                If IsDate(uccExpectedDeliveryDate.Value) AndAlso IsDate(uccLMPStartDate.Value) AndAlso _
                                        (CDate(ConvertDate(umeDatePrenatalCareBegan.Text)) > CDate(uccExpectedDeliveryDate.Value) _
                                        OrElse CDate(ConvertDate(umeDatePrenatalCareBegan.Text)) < CDate(CDate(uccLMPStartDate.Value).Month & "/1/" & CDate(uccLMPStartDate.Value).Year)) Then
                                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "The Date Prenatal Care Began must be between the participants Last Menstrual Period Start Date and the Expected Delivery Date.", "", "DatePrenatalCareBegan")
                                ElseIf CDate(ConvertDate(umeDatePrenatalCareBegan.Text)) > Date.Today Then
                                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Hard, "Date Prenatal Care Began must be equal to or less than today.", "", "DatePrenatalCareBegan")
                                End If

                            End If
                        End If
                    Else
                        ' Order matters: OnGetControlValues must run first so that
                        ' VerifyPregnancyInfo and Pregnancy.Verify see the current entries rather
                        ' than stale business-object values.
                        OnGetControlValues()
                        VerifyPregnancyInfo()
                        mParticipant.Pregnancy.Verify()

                        'Now Check if there are any new Broken Rules that were not detected already.
                        '  - This is because the Pregnancy Business Object may not throw Verification exception
                        '    that would have added the broken rules to the business object broken rules list.
                        For Each rule As DRALENIA.BPDS.Rule In mParticipant.Pregnancy.BrokenRules
                            ' Rules from the business object are merged only when no existing rule
                            ' has the same Message text; two rules with identical messages but
                            ' different keys count as duplicates.
                            Dim foundItem As Boolean = False
                            For Each currentRule As DRALENIA.BPDS.Rule In mBrokenRules
                                If rule.Message = currentRule.Message Then
                                    foundItem = True
                                    Exit For
                                End If
                            Next
                            If Not foundItem Then
                                mBrokenRules.Add(rule)
                            End If
                        Next
                    End If

                ElseIf mWicStatusCode = Enums.WicStatusCode.BreastFeeding OrElse mWicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then
                    ' The postpartum path follows the same order as the pregnancy path: copy
                    ' control values, verify locally, then run the business object's Verify.
                    OnGetControlValues()
                    VerifyPostpartumInfo()
                    mParticipant.Postpartum.Verify()

                    'Now Check if there are any new Broken Rules that were not detected already.
                    '  - This is because the Postpartum Business Object may not throw Verification exception
                    '    that would have added the broken rules to the business object broken rules list.
                    For Each postpartumRule As DRALENIA.BPDS.Rule In mParticipant.Postpartum.BrokenRules
                        ' Same Message-text de-duplication as the pregnancy merge above.
                        Dim foundItem As Boolean = False
                        For Each currentRule As DRALENIA.BPDS.Rule In mBrokenRules
                            If postpartumRule.Message = currentRule.Message Then
                                foundItem = True
                                Exit For
                            End If
                        Next
                        If Not foundItem Then
                            mBrokenRules.Add(postpartumRule)
                        End If
                    Next
                End If
            End If


        Catch ex As WebException
            ' Web exceptions are rethrown unchanged, and the rule count below is never reached;
            ' exception types other than these two are not caught here either.
            Throw
        Catch e As FormVerificationException
            ' Rules carried by an inner FormVerificationException join the local list, so the
            ' caller receives one combined exception below.
            mBrokenRules.Add(e.BrokenRules)
        End Try

        ' All failures gathered across every branch are raised together in a single
        ' FormVerificationException.
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

        ' This line is only reached with an empty rule list; this method never sets the flag back
        ' to False.
        mPassedVerification = True

    End Sub


#End Region

#End Region

End Class
