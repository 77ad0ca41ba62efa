' Validates the child and pregnancy sections of the health information control by reading the
' state of its input controls and adding an error-level entry to the shared mBrokenRules
' collection for each missing or invalid value. Neither method returns anything or clears
' mBrokenRules, so entries accumulate across calls, and the caller reads the collection
' afterwards. Most checks apply only while a control is Enabled, so the code that enables or
' disables controls decides which fields are required. VerifyChildInfo also has one side effect:
' it can clear the supplemental feeding date before that date is checked.
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Common.Utilities

Partial Public Class ctlHealthInformation
   Inherits ctlParticipantControlBase

#Region " Private Variables "

#End Region

#Region " Controls "
#End Region

#Region " Private Methods "

   ''' <summary>
   ''' Checks the infant or child fields. Most checks sit inside the mFlagLinkParticipant test. The
   ''' mother birth date and food package 3 checks run after that block, so they apply in either
   ''' case.
   ''' </summary>
   Private Sub VerifyChildInfo()

      ' Read once and reused. When foster parents are recorded, the birth weight, birth height,
      ' gestation, supplemental feeding date and mother birth date checks are all skipped.
      Dim hasFosterParents As Boolean
      hasFosterParents = Me.mParticipant.Member.HasFosterParents


      ' When mFlagLinkParticipant is set, everything down to the certification date check is
      ' skipped.
      If Not mFlagLinkParticipant Then

         If Not hasFosterParents Then
            If Me.umeBirthWeightLbs.Enabled Then
               If Me.umeBirthWeightLbs.Text.Length = 0 Then
                  ' Each entry passes the error level, the message, an empty string and a key
                  ' naming the field. Here the "{Control Label}" placeholder in resource string
                  ' 10032D is filled with the group label and the unit label joined by a space.
                  Me.mBrokenRules.Add( _
                   DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                   Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblBirthWeight.Text & " " & Me.lblBirthWeightLbs.Text), _
                   "", _
                   "BirthWeightLbs")
               End If
            End If
         End If

         If Not hasFosterParents Then
            If Me.umeBirthWeightOzs.Enabled Then
               If Me.umeBirthWeightOzs.Text.Length = 0 Then
                  Me.mBrokenRules.Add( _
                   DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                   Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblBirthWeight.Text & " " & Me.lblBirthWeightOzs.Text), _
                   "", _
                   "BirthWeightOzs")
               End If
            End If
         End If

         If Not hasFosterParents Then
            If Me.umeBirthHeightIn.Enabled Then
               ' Unlike the weight fields, an empty height is reported only when IsRequired agrees
               ' for "BirthHeight", given the current WIC status and the VOC certification flag.
               If Me.umeBirthHeightIn.Text.Length = 0 AndAlso Me.IsRequired("BirthHeight", Me.mWicStatus, Me.mIsVocCertification) Then
                  Me.mBrokenRules.Add( _
                   DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                   Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblBirthHeight.Text & " " & Me.lblBirthHeightIn.Text), _
                   "", _
                   "BirthHeightIn")
               End If
            End If
         End If

         If Not hasFosterParents Then
            If Me.umeBirthHeight8ths.Enabled Then
               ' This uses the same IsRequired test as the inches field, so the two parts of birth
               ' height are always required or not required together.
               If Me.umeBirthHeight8ths.Text.Length = 0 AndAlso Me.IsRequired("BirthHeight", Me.mWicStatus, Me.mIsVocCertification) Then
                  Me.mBrokenRules.Add( _
                   DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                   Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblBirthHeight.Text & " " & Me.lblBirthHeight8ths.Text), _
                   "", _
                   "BirthHeight8ths")
               End If
            End If
         End If

         If Not hasFosterParents Then
            If Me.umeGestationWeeks.Enabled Then
               If Me.umeGestationWeeks.Text.Length = 0 Then
                  Me.mBrokenRules.Add( _
                   DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                   Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblGestationWeeks.Text), _
                   "", _
                   "GestationWeeks")
               End If
            End If
         End If

         ' The check applies only when all three options are enabled. It reports a single error
         ' when none of them is checked.
         If Me.radEverBreastFedYes.Enabled AndAlso Me.radEverBreastFedNo.Enabled AndAlso Me.radEverBreastFedUnknown.Enabled Then
            If Not Me.radEverBreastFedYes.Checked AndAlso Not Me.radEverBreastFedNo.Checked AndAlso Not Me.radEverBreastFedUnknown.Checked Then
               Me.mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                Me.mResourceManager.GetString(10041D).Replace("{Control Label}", Me.grpEverBreastfed.Text), _
                "", _
                "EverBreastfed")
            End If
         End If

         ' VB's IsDate fails for a non-date Value such as DBNull, so an enabled but empty date
         ' picker is reported.
         If Me.uccDateBreastfeedingVerified.Enabled AndAlso Not IsDate(Me.uccDateBreastfeedingVerified.Value) Then
            Me.mBrokenRules.Add( _
             DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
             Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblDateBreastfeedingVerified.Text), _
             "", _
             "DateBreastfeedingVerified")
         End If

         If Me.cboBreastfeedamount.Enabled Then
            ' A SelectedIndex of -1 means no item is selected. This uses message template 10122D
            ' rather than 10032D.
            If Me.cboBreastfeedamount.SelectedIndex = -1 Then
               Me.mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                Me.mResourceManager.GetString(10122D).Replace("{Control Label}", Me.lblBreastfeedAmount.Text), _
                "", _
                "Breastfeedamount")
            End If
         End If

         If Me.uccBreastfeedStartDate.Enabled AndAlso Not IsDate(Me.uccBreastfeedStartDate.Value) Then
            Me.mBrokenRules.Add( _
             DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
             Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblBreastfeedStartDate.Text), _
             "", _
             "BreastfeedStartDate")
         End If

         ' An end date is demanded only while the "breastfeeding now" box is unchecked.
         If Me.uccBreastfeedEndDate.Enabled AndAlso Not Me.chkBreastfeedingNow.Checked Then
            If Not IsDate(Me.uccBreastfeedEndDate.Value) Then
               Me.mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblBreastfeedEndDate.Text), _
                "", _
                "BreastfeedEndDate")
            End If
         End If

         If Me.lstBreastfeedReasonsStopped.Enabled Then
            ' A list box with SelectedIndex -1 has no selection, so at least one reason must be
            ' selected while the list is enabled.
            If Me.lstBreastfeedReasonsStopped.SelectedIndex = -1 Then
               Me.mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                Me.mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblBreastfeedReasonsStopped.Text), _
                "", _
                "BreastfeedReasonsStopped")
            End If
         End If

         ' If the amount text equals ExclusivelyBreastfeeding, the supplemental feeding date is
         ' cleared. This runs before the supplemental date check below, so that check sees the
         ' cleared value.
         If Me.cboBreastfeedamount.Text = ExclusivelyBreastfeeding Then
            Me.uccDateSupplementalFeedingBegan.Value = DBNull.Value
         End If

         If Not hasFosterParents Then
            If Me.uccDateSupplementalFeedingBegan.Enabled AndAlso Not IsDate(Me.uccDateSupplementalFeedingBegan.Value) Then
               Me.mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblDateSupplementalFeedingBegan.Text), _
                "", _
                "DateSupplementalFeedingBegan")
            End If
         End If

         ' The error is raised only when the control is editable and both the certification
         ' EndDate and IneligibleDate differ from Nothing. Its key is MessageCaption rather than a
         ' field name, and its message uses no placeholder.
         If Not Me.IsViewOnly AndAlso _
          Me.mParticipant.Certification.EndDate <> Nothing AndAlso _
          Me.mParticipant.Certification.IneligibleDate <> Nothing Then
            Me.mBrokenRules.Add( _
             DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
             Me.mResourceManager.GetString(10047D), _
             "", _
             MessageCaption)
         End If
      End If

      If Not hasFosterParents Then
         ' The mother's birth date matters only when the mother-on-WIC box is checked and the date
         ' control is enabled.
         If Me.chkMotherOnWic.Checked Then
            If Me.uccMotherBirthDate.Enabled Then
               ' Both branches add resource message 10004D under the same key. The first applies
               ' when VB's IsDate rejects the value. The second applies when it passes but
               ' WIC.Common.Utilities.IsDate rejects the string form.
               If Not IsDate(Me.uccMotherBirthDate.Value) Then
                  Me.mBrokenRules.Add( _
                   DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                   Me.mResourceManager.GetString(10004D), _
                   "", _
                   "MotherBirthDate")
               Else
                  If Not WIC.Common.Utilities.IsDate(CStr(Me.uccMotherBirthDate.Value)) Then
                     Me.mBrokenRules.Add( _
                      DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                      Me.mResourceManager.GetString(10004D), _
                      "", _
                      "MotherBirthDate")
                  End If
               End If
            End If
         End If
      End If

      ' Food package 3 for a child requires a verification date only when the box is both enabled
      ' and checked. The enabled state of the date control itself is not tested here.
      If Me.chkRequiresFoodPkg3Child.Enabled AndAlso Me.chkRequiresFoodPkg3Child.Checked Then
         If Not IsDate(Me.uccFoodPkg3VerifiedChild.Value) Then
            Me.mBrokenRules.Add( _
             DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
             Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblFoodPkg3VerifiedChild.Text), _
             "", _
             "DateVerifiedChild")
         End If
      End If

   End Sub

   ''' <summary>
   ''' Checks the pregnancy fields: the pregnancy dates, prenatal care start and its range, prior
   ''' pregnancy counts, last pregnancy end, multivitamin use, and cigarette and alcohol entries.
   ''' Each failing check adds its own entry, so one field can produce more than one error.
   ''' </summary>
   Private Sub VerifyPregnancyInfo()

      If Me.uccExpectedDeliveryDate.Enabled AndAlso Not IsDate(Me.uccExpectedDeliveryDate.Value) Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblExpectedDelivery.Text), _
          "", _
          "ExpectedDeliveryDate")
      End If

      If Me.uccLMPStartDate.Enabled AndAlso Not IsDate(Me.uccLMPStartDate.Value) Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblLMPStartDate.Text), _
          "", _
          "LMPStartDate")
      End If

      ' Slashes are removed before the length test, so text made only of slashes and spaces counts
      ' as empty. Checking "has not yet received prenatal care" suppresses the error.
      If Me.umeDatePrenatalCareBegan.Enabled AndAlso Me.umeDatePrenatalCareBegan.Text.Replace("/", "").Trim.Length = 0 AndAlso Not Me.chkHasNotYetReceivedPrenatalCare.Checked Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10063D), _
          "", _
          "DatePrenatalCareBegan")
      End If

      ' This stays True unless the conversion check below fails. It keeps the range check from
      ' calling CDate on text that is not a valid date.
      Dim isGoodFormat As Boolean = True

      ' Only a trimmed entry of exactly 7 characters is converted with ConvertDate and validated.
      ' Shorter partial entries are not reported here.
      If Me.umeDatePrenatalCareBegan.Enabled AndAlso _
        Me.umeDatePrenatalCareBegan.Text.Trim.Length = 7 AndAlso _
        Not WIC.Common.Utilities.IsDate(Me.ConvertDate(Me.umeDatePrenatalCareBegan.Text.Trim)) Then

         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10004D), _
          "", _
          "DatePrenatalCareBegan")

         isGoodFormat = False

      End If

      ' The range check needs a well-formed 7-character prenatal date plus valid LMP start and
      ' expected delivery dates. If any is missing, the range is not checked.
      If isGoodFormat AndAlso _
      IsDate(Me.uccLMPStartDate.Value) AndAlso _
      Me.umeDatePrenatalCareBegan.Enabled AndAlso _
      Me.umeDatePrenatalCareBegan.Text.Trim.Length = 7 AndAlso _
      IsDate(Me.uccLMPStartDate.Value) AndAlso _
      IsDate(Me.uccExpectedDeliveryDate.Value) Then

         Dim lastMon As Date = CDate(Me.uccLMPStartDate.Value)

         ' Subtracting the day of the month and then adding one moves the date to the first day of
         ' the LMP month. For example, from day 17 of a month, subtracting 17 days gives the last
         ' day of the previous month, and adding 1 gives day 1 of the LMP month.
         lastMon = lastMon.AddDays(-lastMon.Day)
         lastMon = lastMon.AddDays(1)

         ' An error is added when the prenatal care date is before the first day of the LMP month
         ' or after the expected delivery date. Dates equal to either bound are accepted.
         If CDate(Me.ConvertDate(Me.umeDatePrenatalCareBegan.Text.Trim)) < lastMon OrElse _
         CDate(Me.ConvertDate(Me.umeDatePrenatalCareBegan.Text.Trim)) > CDate(Me.uccExpectedDeliveryDate.Value) Then

            Me.mBrokenRules.Add( _
             DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
             Me.mResourceManager.GetString(10064D), _
             "", _
             "DatePrenatalCareBegan")

         End If

      End If

      ' Each count or weight field from here on is required only while it is enabled. A value of
      ' only spaces counts as empty.
      If Me.umePrePregnancyWeight.Text.Trim.Length = 0 AndAlso Me.umePrePregnancyWeight.Enabled Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblPrePregnancyWeight.Text), _
          "", _
          "PrePregnancyWeight")
      End If

      If Me.umeNumberOfPregnancies.Text.Trim.Length = 0 AndAlso Me.umeNumberOfPregnancies.Enabled Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblNumberOfPregnancies.Text), _
          "", _
          "NumberOfPregnancies")
      End If

      ' Prior-pregnancy details are checked only when a pregnancy count was entered and its text
      ' is not exactly "0". For example, "0" skips this block, while "2" requires live births and
      ' the other counts.
      If Me.umeNumberOfPregnancies.Text.Trim.Length <> 0 AndAlso Me.umeNumberOfPregnancies.Text <> "0" Then

         If Me.umeNumberOfLiveBirths.Text.Trim.Length = 0 AndAlso Me.umeNumberOfLiveBirths.Enabled Then
            Me.mBrokenRules.Add( _
             DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
             Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblNumberOfLiveBirths.Text), _
             "", _
             "NumberOfLiveBirths")
         End If

         If Me.umeNumberOfWicPregnancies.Text.Trim.Length = 0 AndAlso Me.umeNumberOfWicPregnancies.Enabled Then
            ' The WIC pregnancy count is additionally gated by IsRequired for "NumWICPregnancies",
            ' like birth height in VerifyChildInfo.
            If Me.IsRequired("NumWICPregnancies", Me.mWicStatus, Me.mIsVocCertification) Then
               Me.mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblNumberOfWicPregnancies.Text), _
                "", _
                "NumberOfWicPregnancies")
            End If
         End If

         If Me.umeNumOfPrevPreg20OrMoreWeeks.Text.Trim.Length = 0 AndAlso Me.umeNumOfPrevPreg20OrMoreWeeks.Enabled Then
            Me.mBrokenRules.Add( _
             DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
             Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblNumOfPrevPreg20OrMoreWeeks.Text), _
             "", _
             "NumberOfPreviousPregnancy20OrMoreWeeks")
         End If

         ' Empty text and text that trims to "/" count as not entered. Anything else goes through
         ' ConvertDate and must pass WIC.Common.Utilities.IsDate, whatever its length.
         If Me.umeLastPregnancyEnded.Enabled AndAlso Me.umeLastPregnancyEnded.Text.Trim <> String.Empty _
               AndAlso Me.umeLastPregnancyEnded.Text.Trim <> "/" Then
            If Not WIC.Common.Utilities.IsDate(Me.ConvertDate(Me.umeLastPregnancyEnded.Text.Trim)) Then
               Me.mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                Me.mResourceManager.GetString(10004D), _
                "", _
                "LastPregnancyEnded")
            End If
         End If

         ' The range check runs only for a valid 7-character date and a valid LMP start date.
         If Me.umeLastPregnancyEnded.Enabled _
            AndAlso Me.umeLastPregnancyEnded.Text.Trim <> String.Empty _
            AndAlso Me.umeLastPregnancyEnded.Text.Trim <> "/" _
            AndAlso Me.umeLastPregnancyEnded.Enabled _
            AndAlso Me.umeLastPregnancyEnded.Text.Trim.Length = 7 _
            AndAlso IsDate(Me.uccLMPStartDate.Value) _
            AndAlso WIC.Common.Utilities.IsDate(Me.ConvertDate(Me.umeLastPregnancyEnded.Text.Trim)) Then

            ' The end date must fall on or between the member's DateOfBirth and the LMP start
            ' date. Anything later than LMP or earlier than the birth date gets the inline
            ' message.
            If CDate(Me.ConvertDate(Me.umeLastPregnancyEnded.Text.Trim)) > CDate(Me.uccLMPStartDate.Value) _
               OrElse CDate(Me.ConvertDate(Me.umeLastPregnancyEnded.Text.Trim)) < Me.mParticipant.Member.DateOfBirth Then
               Me.mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
                "The Last Pregnancy Ended must be greater than the participant's Birth Date and less than the " & "LMP Start Date for this pregnancy.", _
                "", _
                "LastPregnancyEnded")
            End If
         End If

      End If

      ' SelectedIndex -1 means no multivitamin answer is chosen. Like the breastfeeding amount,
      ' this uses template 10122D.
      If Me.cboMultivitaminPriorToPreg.SelectedIndex = -1 AndAlso Me.cboMultivitaminPriorToPreg.Enabled Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10122D).Replace("{Control Label}", Me.lblMonthPriorToPregnancy.Text), _
          "", _
          "MonthPriorToPregnancy")
      End If

      If Me.cboMultivitaminDuringPreg.SelectedIndex = -1 AndAlso Me.cboMultivitaminDuringPreg.Enabled Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10122D).Replace("{Control Label}", Me.lblDuringPregnancy.Text), _
          "", _
          "DuringPregnancy")
      End If

      ' The label combines the group caption with the field label, so the cigarette and alcohol
      ' messages show which period is missing.
      If Me.umeCigsPerDay3MonthsPPreg.Text.Trim.Length = 0 AndAlso Me.umeCigsPerDay3MonthsPPreg.Enabled Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.grpCigaretteUsage.Text & " " & Me.lblCigsPerDay3MonthsPPreg.Text), _
          "", _
          "CigarrettesPerDay3Months")
      End If

      If Me.umeCigarettesPerDayCurrent.Text.Trim.Length = 0 AndAlso Me.umeCigarettesPerDayCurrent.Enabled Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.grpCigaretteUsage.Text & " " & Me.lblCigsPerDayCurrent.Text), _
          "", _
          "CurrentCigarettesPerDay")
      End If

      If Me.umeAlcDrinksPerWeek3Months.Text.Trim.Length = 0 AndAlso Me.umeAlcDrinksPerWeek3Months.Enabled Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.grpAlcoholIntake.Text & " " & Me.lblAlcoholDrinksPerWeek3Months.Text), _
          "", _
          "AlcoholDrinksPerWeek")
      End If

      If Me.umeAlcDrinksPerWeekCurrent.Text.Trim.Length = 0 AndAlso Me.umeAlcDrinksPerWeekCurrent.Enabled Then
         Me.mBrokenRules.Add( _
          DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
          Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.grpAlcoholIntake.Text & " " & Me.lblAlcoholDrinksPerWeekCurrent.Text), _
          "", _
          "AlcoholDrinksWeekCurrent")
      End If

      ' Unlike the child version, this also requires the verification date control to be enabled
      ' before the date is demanded.
      If Me.chkRequiresFoodPkg3Pregnancy.Enabled AndAlso Me.chkRequiresFoodPkg3Pregnancy.Checked AndAlso Me.uccFoodPkg3VerifiedPregnancy.Enabled Then
         If Not IsDate(Me.uccFoodPkg3VerifiedPregnancy.Value) Then
            Me.mBrokenRules.Add( _
             DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorLevel, _
             Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblFoodPkg3VerifiedPregnancy.Text), _
             "", _
             "DateVerifiedPregnancy")
         End If
      End If

   End Sub

#End Region

End Class
