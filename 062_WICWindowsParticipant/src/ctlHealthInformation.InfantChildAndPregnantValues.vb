' Copies what the user entered in the health information form's infant/child and pregnancy
' controls into the in-memory participant object: its Child, Pregnancy, Woman and Member records
' and the child's breastfeeding stop reasons. Each routine reads a control and writes one
' property. Many steps run only when their control is enabled, so a disabled control leaves the
' stored value as it was. The child routine exits early when there is no Child record, while the
' pregnancy routine creates a Pregnancy record when none exists. Both routines write
' Member.FoodPackage3VerifiedDate, so if both run, the value from the later call is the one kept.
Imports WIC.Participant
Imports WIC.LocalCache

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

    ''' <summary>
    ''' Copies child-section controls into mParticipant.Child when the current member is the child,
    ''' then writes the food package 3 verified date to Member; blank numeric boxes clear their
    ''' property with an empty string rather than leaving the old value.
    ''' </summary>
    Private Sub OnGetControlValuesInfantChild()

        ' With no Child record nothing is written, not even the food package 3 date, because the
        ' Else arm exits the routine.
        If Not mParticipant.Child Is Nothing Then

            'only associate this information if we're on a participant member that is actually the infant/child
            If mParticipant.Child.StateWicId = mParticipant.StateWicId Then

                mParticipant.Child.BirthInfoUnknown = chkUnknownBirthCriteria.Checked

                'child weight at birth lbs
                If umeBirthWeightLbs.Text.Trim <> String.Empty Then
                    ' CType raises an exception if the text is not a whole number, so this depends
                    ' on the masked box holding digits only.
                    mParticipant.Child.WeightPounds = CType(umeBirthWeightLbs.Text, Integer)
                Else
                    ' The property takes a string here, so a blank box clears the stored weight
                    ' instead of setting it to zero; the next three fields follow the same
                    ' pattern.
                    mParticipant.Child.WeightPounds = ""
                End If


                'child weight at birth ozs
                If umeBirthWeightOzs.Text.Trim <> String.Empty Then
                    mParticipant.Child.WeightOunces = CType(umeBirthWeightOzs.Text, Integer)
                Else
                    mParticipant.Child.WeightOunces = ""
                End If

                'child length at birth inches
                If umeBirthHeightIn.Text.Trim <> String.Empty Then
                    mParticipant.Child.LengthInches = CType(umeBirthHeightIn.Text, Integer)
                Else
                    mParticipant.Child.LengthInches = ""
                End If

                'child length at birth eighths
                If umeBirthHeight8ths.Text.Trim <> String.Empty Then
                    mParticipant.Child.LengthEighths = CType(umeBirthHeight8ths.Text, Integer)
                Else
                    mParticipant.Child.LengthEighths = ""
                End If

                'child's weeks gestation
                'UPDATED 3/18/2010 Updates to match match updates to the front end. The ctl label ID was changed to lblWeeksDaysGestation 3/17/2010 to match the TEXT in lblWeeksDaysGestation. 
                If lblWeeksDaysGestation.Text <> "" Then
                    ' The label is read as space-separated tokens, with weeks first and days
                    ' third; for example "38 weeks 4 days" gives weeks "38" and days "4".
                    mParticipant.Child.WeeksGestation = lblWeeksDaysGestation.Text.Split(" "c)(0)

                    ' Split with no arguments splits on whitespace, so a label such as "38 weeks"
                    ' has only two tokens and the stored days value is left unchanged.
                    If lblWeeksDaysGestation.Text.Split.Length > 2 Then
                        mParticipant.Child.DaysGestation = lblWeeksDaysGestation.Text.Split(" "c)(2)
                    End If
                Else

                    ' When the label is blank, the typed weeks are used instead and any non-blank
                    ' days value is reset to 0, so days never outlive the weeks they were paired
                    ' with.
                    mParticipant.Child.WeeksGestation = umeGestationWeeks.Text
                    If mParticipant.Child.DaysGestation.Trim.Length > 0 Then
                        mParticipant.Child.DaysGestation = 0
                    End If
                End If

                'Diabetes Mellitus
                mParticipant.Child.DiabetesMellitus = chkDiabetesMellitusC.Checked

                'Hypertension
                mParticipant.Child.Hypertension = chkHypertensionC.Checked

                'child's birth facility
                If cboBirthFacility.Enabled Then
                    ' SelectedIndex -1 means no facility is chosen, which is stored as 0; when the
                    ' combo is disabled the stored facility is not touched.
                    If cboBirthFacility.SelectedIndex <> -1 Then
                        mParticipant.Child.HealthFacilityId = CType(cboBirthFacility.SelectedValue, Integer)
                    Else
                        mParticipant.Child.HealthFacilityId = 0
                    End If
                End If

                'date of mother's birth
                If uccMotherBirthDate.Enabled _
                    AndAlso uccMotherBirthDate.Value IsNot DBNull.Value Then
                    ' The outer condition has already ruled out DBNull, so this Else arm only runs
                    ' when a value exists but the box text is blank.
                    If uccMotherBirthDate.Text.Trim.Length > 0 AndAlso uccMotherBirthDate.Value IsNot DBNull.Value Then
                        mParticipant.Child.MotherDateOfBirth = CDate(uccMotherBirthDate.Value)
                    Else
                        mParticipant.Child.MotherDateOfBirth = Nothing
                    End If
                ElseIf uccMotherBirthDate.Enabled Then

                    ' Enabled with no value or blank text clears the mother's birth date; a
                    ' disabled control leaves the stored date unchanged.
                    If uccMotherBirthDate.Value Is DBNull.Value OrElse uccMotherBirthDate.Text.Trim.Length = 0 Then
                        mParticipant.Child.MotherDateOfBirth = Nothing
                    End If

                End If

                'has ever breastfed
                If radEverBreastFedYes.Checked Then
                    ' The three radio buttons map to "Y", "N" and "U"; if none is checked the
                    ' previous code is kept.
                    mParticipant.Child.HasEverBreastfed = "Y"
                ElseIf radEverBreastFedNo.Checked Then
                    mParticipant.Child.HasEverBreastfed = "N"
                ElseIf radEverBreastFedUnknown.Checked Then
                    mParticipant.Child.HasEverBreastfed = "U"
                End If

                'Currently Breastfeeding
                mParticipant.Child.IsCurrentlyBreastfed = chkBreastfeedingNow.Checked

                'breastfeeding end date
                If uccBreastfeedEndDate.Value IsNot DBNull.Value AndAlso uccBreastfeedEndDate.Text.Trim.Length > 0 Then
                    ' A date is stored only when the control has a value and non-blank text;
                    ' otherwise the stored date is cleared. The start and verified dates below
                    ' follow the same rule.
                    mParticipant.Child.BreastfeedingEndDate = CDate(uccBreastfeedEndDate.Value)
                Else
                    mParticipant.Child.BreastfeedingEndDate = Nothing
                End If

                'breastfeeding start date
                If uccBreastfeedStartDate.Value IsNot DBNull.Value AndAlso uccBreastfeedStartDate.Text.Trim.Length > 0 Then
                    mParticipant.Child.BreastfeedingBeganDate = CDate(uccBreastfeedStartDate.Value)
                Else
                    mParticipant.Child.BreastfeedingBeganDate = Nothing
                End If

                'date breastfeeding was verified
                If uccDateBreastfeedingVerified.Value IsNot DBNull.Value AndAlso uccDateBreastfeedingVerified.Text.Trim.Length > 0 Then
                    mParticipant.Child.BfVerifiedDate = CDate(uccDateBreastfeedingVerified.Value)
                Else
                    mParticipant.Child.BfVerifiedDate = Nothing
                End If

                'Date solids were introduced
                If uccDateSolidsWereIntroduced.Value IsNot DBNull.Value Then
                    ' Unlike the breastfeeding dates above, only DBNull is checked here, so the
                    ' text is not consulted.
                    mParticipant.Child.SolidsIntroducedDate = CDate(uccDateSolidsWereIntroduced.Value)
                Else
                    mParticipant.Child.SolidsIntroducedDate = Nothing
                End If

                'date supplemental feeding began
                'if exclusively breastfeeding then clear date as well
                If cboBreastfeedamount.Text = ExclusivelyBreastfeeding Then
                    ' This clears the control itself, so the check that follows sees DBNull and
                    ' clears the stored supplemental feeding date whenever the amount shown is
                    ' exclusive breastfeeding.
                    uccDateSupplementalFeedingBegan.Value = DBNull.Value
                End If

                If Not uccDateSupplementalFeedingBegan.Value Is DBNull.Value Then
                    mParticipant.Child.SupplementalFeedingBeganDate = CDate(uccDateSupplementalFeedingBegan.Value)
                Else
                    mParticipant.Child.SupplementalFeedingBeganDate = Nothing
                End If

                ' Check that the breastfeeding amount code is set in the mParticipant Child object
                If (cboBreastfeedamount.SelectedIndex <> -1) Then
                    ' With no amount selected the existing code is kept rather than cleared.
                    mParticipant.Child.AmountBreastfeedingCode = CStr(cboBreastfeedamount.SelectedValue)
                End If

                'currently breastfed beyond one year (age of 12)
                If chkBFBeyondOneYear.Enabled Then
                    mParticipant.Child.CurrentlyBreastfedBeyondOneYear = chkBFBeyondOneYear.Checked
                End If

                'breastfeeding stopped reasons
                Dim bfSR As ChildBfStopReason
                ' The stop reasons are rebuilt only when the selected list differs from the stored
                ' one. A different count, or any selected code missing from the stored codes,
                ' marks the list as modified. Equal counts with every code found leaves the stored
                ' entries as they are.
                If lstBreastfeedReasonsStopped.SelectedIndex <> -1 Then
                    Dim bfSRS As New ChildBfStopReasons
                    Dim i As Integer

                    Dim blnItemFound As Boolean = False
                    Dim blnBfReasonsModified As Boolean = False

                    ' If no collection exists yet, an empty one is created and flagged as modified
                    ' so the selected items are added below.
                    If Not mParticipant.ChildBfStoppedReasons Is Nothing Then
                        If mParticipant.ChildBfStoppedReasons.Count <> lstBreastfeedReasonsStopped.SelectedItems.Count Then
                            blnBfReasonsModified = True
                        Else
                            For Each li As DictionaryListItem In lstBreastfeedReasonsStopped.SelectedItems
                                blnItemFound = False
                                For i = 0 To mParticipant.ChildBfStoppedReasons.Count - 1
                                    If li.ExternalID = mParticipant.ChildBfStoppedReasons.Item(i).StoppedBreastfeedingReasonCode Then
                                        blnItemFound = True
                                        Exit For
                                    End If
                                Next

                                If blnItemFound = False Then
                                    blnBfReasonsModified = True
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        mParticipant.ChildBfStoppedReasons = New ChildBfStopReasons
                        blnBfReasonsModified = True
                    End If

                    If blnBfReasonsModified = True Then
                        ' Entries are deleted from the last index down to 0 so that removing one
                        ' does not shift the indexes still to be visited.
                        For i = mParticipant.ChildBfStoppedReasons.Count - 1 To 0 Step -1
                            mParticipant.ChildBfStoppedReasons.Delete(i)
                        Next

                        If Not mParticipant.ChildBfStoppedReasons Is Nothing Then
                            mParticipant.ChildBfStoppedReasons.Clear()
                        Else
                            mParticipant.ChildBfStoppedReasons = New ChildBfStopReasons
                        End If
                        ' One new stop-reason record is added per selected list item, keyed by the
                        ' participant's StateWicId and the item's ExternalID code.
                        For Each li As DictionaryListItem In lstBreastfeedReasonsStopped.SelectedItems
                            bfSR = New ChildBfStopReason
                            With bfSR
                                .StateWicId = mParticipant.StateWicId
                                .StoppedBreastfeedingReasonCode = li.ExternalID
                            End With
                            mParticipant.ChildBfStoppedReasons.Add(bfSR)
                        Next
                    End If
                Else
                    ' this handles the delete scenario which should not occur this way
                    ' but just in case, it is handled here
                    If Not mParticipant.ChildBfStoppedReasons Is Nothing Then
                        ' With nothing selected, every stored reason is deleted, again in reverse
                        ' index order, but the collection object itself is kept.
                        For i As Integer = mParticipant.ChildBfStoppedReasons.Count - 1 To 0 Step -1
                            mParticipant.ChildBfStoppedReasons.Delete(i)
                        Next
                    End If
                End If
                bfSR = Nothing

            End If

        Else

            ' When a Child record exists but belongs to another member, the child fields above are
            ' skipped, yet execution still reaches the food package 3 step below.
            Exit Sub

        End If

        '0687 - 3/28/2013
        'Added to provide Participant Services the ability to save FP3 value
        'to the Member Table.
        If chkRequiresFoodPkg3Child.Enabled Then

            ' The date is kept only when the checkbox is enabled and the date control has both a
            ' value and text; every other case clears it to Nothing.
            If Not uccFoodPkg3VerifiedChild.Value Is DBNull.Value AndAlso uccFoodPkg3VerifiedChild.Text.Trim.Length > 0 Then
                mParticipant.Member.FoodPackage3VerifiedDate = uccFoodPkg3VerifiedChild.Value
            Else
                mParticipant.Member.FoodPackage3VerifiedDate = Nothing
            End If

        Else
            mParticipant.Member.FoodPackage3VerifiedDate = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Copies pregnancy-section controls into mParticipant.Pregnancy and history checkboxes into
    ''' mParticipant.Woman. Blank numeric and combo fields leave earlier values in place rather than
    ''' clearing them.
    ''' </summary>
    Private Sub OnGetControlValuesPregnant()

        'pregnancy information
        If mParticipant.Pregnancy Is Nothing Then
            ' A new pregnancy record takes today's date as its recorded date and the member's
            ' StateWicId, so the writes below always have a target.
            mParticipant.Pregnancy = New Pregnancy
            mParticipant.Pregnancy.PregRecordedDate = Date.Today
            mParticipant.Pregnancy.StateWicId = mParticipant.Member.StateWicId
        End If

        'set pregnancy extrapolated expected delivery date
        If uccExpectedDeliveryDate.Enabled Then
            ' An empty date control clears the stored date; a disabled control leaves it
            ' untouched. The LMP date below works the same way.
            If uccExpectedDeliveryDate.Value Is DBNull.Value Then
                mParticipant.Pregnancy.ExpectedDeliveryDate = Nothing
            Else
                mParticipant.Pregnancy.ExpectedDeliveryDate = CDate(uccExpectedDeliveryDate.Value)
            End If
        End If

        'set pregnancy extrapolated lmp
        If uccLMPStartDate.Enabled Then
            If uccLMPStartDate.Value Is DBNull.Value Then
                mParticipant.Pregnancy.LmpStartDate = Nothing
            Else
                mParticipant.Pregnancy.LmpStartDate = CDate(uccLMPStartDate.Value)
            End If
        End If

        'set expecting multiple births
        If chkExpectingMultipleBirths.Enabled Then
            mParticipant.Pregnancy.IsExpectingMultipleBirths = chkExpectingMultipleBirths.Checked
        End If

        'has not yet receive prenatal care
        If chkHasNotYetReceivedPrenatalCare.Enabled Then
            mParticipant.Pregnancy.HasNoPrenatalCare = chkHasNotYetReceivedPrenatalCare.Checked
        End If


        'planned c section
        If chkPlanedCSection.Enabled Then
            mParticipant.Pregnancy.HasPlannedCSection = chkPlanedCSection.Checked
        End If

        'hypertension
        If chkHypertensionP.Enabled Then
            mParticipant.Pregnancy.Hypertension = chkHypertensionP.Checked
        End If

        ' Set Diabetes Mellitus on the member and the pregnancy based on the control being enabled or disabled.
        If chkDiabetesMellitusP.Enabled Then
            ' When enabled, the checkbox sets both the pregnancy flag and the woman's diabetes
            ' history, the latter only if a Woman record exists.
            mParticipant.Pregnancy.DiabetesMellitus = chkDiabetesMellitusP.Checked
            If Not mParticipant.Woman Is Nothing Then
                mParticipant.Woman.HasHistoryDiabetesMellitus = chkDiabetesMellitusP.Checked
            End If
        ElseIf chkDiabetesMellitusP.Checked Then
            ' A disabled box can still set the pregnancy flag to True when it is checked, but it
            ' never clears the flag, and the woman's history is not touched.
            mParticipant.Pregnancy.DiabetesMellitus = chkDiabetesMellitusP.Checked
        End If

        ' When either breastfeeding box is enabled, both flags and the live-birth flag are
        ' written. The amount is taken from the combo only when the infant box is checked;
        ' otherwise it is forced to "4".
        If chkCurrentlyBFInfantPregnancy.Enabled OrElse chkCurrentlyBFChildPregnancy.Enabled Then

            'if currently breastfeeding a child...
            mParticipant.Pregnancy.IsCurrentlyBreastfeedingChild = chkCurrentlyBFChildPregnancy.Checked

            'or is currently breastfeeding an infant...
            mParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant = chkCurrentlyBFInfantPregnancy.Checked

            mParticipant.Pregnancy.LiveBirthWithin18Months = chkLiveBirth18MonthsPreg.Checked

            'Only save BF amount when infant checkbox is checked
            If chkCurrentlyBFInfantPregnancy.Checked Then

                'Currently Breastfeeding Infant
                If (cboBFAmtDuringPreg.SelectedItem Is Nothing) Then

                    ' An infant being breastfed with no amount chosen is stored as an empty
                    ' string.
                    mParticipant.Pregnancy.BFAmtDuringPreg = String.Empty

                Else

                    mParticipant.Pregnancy.BFAmtDuringPreg = CStr(cboBFAmtDuringPreg.SelectedValue)

                End If

            Else

                'If its a child set Amount No BF (4)
                mParticipant.Pregnancy.BFAmtDuringPreg = "4"

            End If
        End If

        'breastfeeding verified date
        If uccBFVerifiedDatePregnancy.Enabled Then
            If uccBFVerifiedDatePregnancy.Value Is DBNull.Value Then
                mParticipant.Pregnancy.BFVerifiedPregnancy = Nothing
            Else
                mParticipant.Pregnancy.BFVerifiedPregnancy = CDate(uccBFVerifiedDatePregnancy.Value)
            End If
        End If

        'gestational diabetes
        If chkGestationalDiabetesP.Enabled Then
            mParticipant.Pregnancy.GestationalDiabetes = chkGestationalDiabetesP.Checked
        End If

        'date prenatal care began
        If umeDatePrenatalCareBegan.Enabled Then
            ' Only text exactly 7 characters long is passed to ConvertDateToString; any other
            ' length leaves the stored date as it was.
            If umeDatePrenatalCareBegan.Text.Trim.Length = 7 Then
                mParticipant.Pregnancy.PrenatalCareBeganDate = ConvertDateToString(umeDatePrenatalCareBegan.Text)
            End If
        End If

        ' If they have not received prenatal care but had previously entered a date of first visit
        ' the date of first visit must be cleared in the pregnancy object
        If chkHasNotYetReceivedPrenatalCare.Checked AndAlso _
           chkHasNotYetReceivedPrenatalCare.Enabled Then
            ' This runs after the date step above, so a checked and enabled "no prenatal care" box
            ' overrides any date just entered.
            mParticipant.Pregnancy.PrenatalCareBeganDate = ""
        End If

        'pre-pregnancy weight
        If umePrePregnancyWeight.Text.Trim <> String.Empty Then
            ' Blank text keeps the previous weight; non-numeric text makes CType raise an
            ' exception. The count fields that follow behave the same way.
            mParticipant.Pregnancy.PrePregnancyWeight = CType(umePrePregnancyWeight.Text, Integer)
        End If

        'number of pregnancies
        If umeNumberOfPregnancies.Text.Trim <> String.Empty Then
            mParticipant.Pregnancy.NumberofPregnancies = CType(umeNumberOfPregnancies.Text, Integer)
        End If

        'number of live births
        If umeNumberOfLiveBirths.Text.Trim <> String.Empty Then
            mParticipant.Pregnancy.NumberOfLiveBirths = CType(umeNumberOfLiveBirths.Text, Integer)
        End If

        'number of WIC pregnancies - added 2/18/2014
        If umeNumberOfWicPregnancies.Text.Trim <> String.Empty Then
            mParticipant.Pregnancy.NumberOfWicPregnancies = CType(umeNumberOfWicPregnancies.Text, Integer)
        End If

        'number of previous pregnancies 20 weeks or more
        If umeNumOfPrevPreg20OrMoreWeeks.Text.Trim <> String.Empty Then
            mParticipant.Pregnancy.Parity = CType(umeNumOfPrevPreg20OrMoreWeeks.Text, Integer)
        End If

        'when last pregnancy ended
        If umeLastPregnancyEnded.Enabled Then
            If umeLastPregnancyEnded.Text.Trim.Length = 7 Then
                mParticipant.Pregnancy.LastPregnancyEndCode = ConvertDateToString(umeLastPregnancyEnded.Text)
            End If
        End If

        'height
        If umePrePregnancyHeight.Text.Trim.Length Then
            mParticipant.Pregnancy.PrePregnancyHeight = Val(umePrePregnancyHeight.Text)
        End If

        ' Multivitamin use prior to pregnancy code
        If (cboMultivitaminPriorToPreg.Text.Trim <> String.Empty) Then
            ' The test is on the displayed text, but the stored value is the combo's SelectedValue
            ' code.
            mParticipant.Pregnancy.MultiVitaminUseBeforePregnancyCode = CStr(cboMultivitaminPriorToPreg.SelectedValue)
        End If

        ' Multivitamin use during pregnancy code
        If (cboMultivitaminDuringPreg.Text.Trim <> String.Empty) Then
            mParticipant.Pregnancy.MultiVitaminUseDuringPregnancyCode = CStr(cboMultivitaminDuringPreg.SelectedValue)
        End If

        ' Prepregnancy cigarette use per day
        If (umeCigsPerDay3MonthsPPreg.Text.Trim <> String.Empty) Then
            ' The cigarette and drink counts are stored as the raw box text, without numeric
            ' conversion.
            mParticipant.Pregnancy.PrepregnancyCigarettesPerDay = umeCigsPerDay3MonthsPPreg.Text
        End If

        ' Current pregnancy cigarette use per day
        If (umeCigarettesPerDayCurrent.Text.Trim <> String.Empty) Then
            mParticipant.Pregnancy.CurrentCigarettesPerDay = umeCigarettesPerDayCurrent.Text
        End If

        ' Smoking change code
        If (cboSmokingChange.Text.Trim <> String.Empty) Then
            mParticipant.Pregnancy.SmokingChangeCode = CStr(cboSmokingChange.SelectedValue)
        End If

        ' Pre-Pregnancy Height
        If umePrePregnancyHeight.Text.Trim.Length > 0 Then
            ' This is the last write to the height, so it wins. CInt rounds to the nearest even
            ' integer on a tie, for example "64.5" becomes "64".
            mParticipant.Pregnancy.PrePregnancyHeight = CStr(CInt(umePrePregnancyHeight.Text))
        End If

        ' Alcoholic drinks per week (3 months prior)
        If (umeAlcDrinksPerWeek3Months.Text.Trim <> String.Empty) Then
            mParticipant.Pregnancy.PrepregnancyDrinksPerWeek = umeAlcDrinksPerWeek3Months.Text
        End If

        ' Alcoholic drinks per week during pregnancy
        If (umeAlcDrinksPerWeekCurrent.Text.Trim <> String.Empty) Then
            mParticipant.Pregnancy.CurrentDrinksPerWeek = umeAlcDrinksPerWeekCurrent.Text
        End If

        ' Clear out fields when pregnancy is 0
        If umeNumberOfPregnancies.Text = "0" Then
            ' Only the exact text "0" triggers this. Because it runs after those fields were set
            ' above, it overrides whatever was just entered for them.
            mParticipant.Pregnancy.NumberOfLiveBirths = ""
            mParticipant.Pregnancy.Parity = ""
            mParticipant.Pregnancy.NumberOfWicPregnancies = ""
            mParticipant.Pregnancy.LastPregnancyEndCode = ""
        End If

        ' The history checkboxes are copied whether or not they are enabled, but only when a Woman
        ' record exists.
        If Not mParticipant.Woman Is Nothing Then

            'low birth weight
            mParticipant.Woman.HasHistoryLowBirthWeight = chkLowBirthWeight.Checked

            'fetal or neonatal loss
            mParticipant.Woman.HasHistoryofNeonatalDeath = chkFetalOrNeonatalLoss.Checked

            'premature birth
            mParticipant.Woman.HasHistoryofPrematureBirth = chkPrematureBirth.Checked

            'has history of gestational diabetes
            mParticipant.Woman.HasHistoryGestationalDiabetes = chkHistoryOfGestationalDiabetesP.Checked

            'has history of preeclampsia
            mParticipant.Woman.HasHistoryPreeclampsia = chkHistoryOfPreeclampsiaP.Checked

        End If

        '0687 - 3/28/2013
        'Added to provide Participant Services the ability to save FP3 value
        'to the Member Table.
        If chkRequiresFoodPkg3Pregnancy.Enabled Then

            If uccFoodPkg3VerifiedPregnancy.Value Is DBNull.Value OrElse uccFoodPkg3VerifiedPregnancy.Text.Trim.Length = 0 Then
                ' Here a blank date is stored as DateTime.MinValue. When the checkbox is disabled,
                ' this routine leaves the member's stored date unchanged, unlike the child
                ' routine, which clears it.
                mParticipant.Member.FoodPackage3VerifiedDate = DateTime.MinValue
            Else
                ' The raw control value is assigned directly, with no CDate conversion as in the
                ' other date steps.
                mParticipant.Member.FoodPackage3VerifiedDate = uccFoodPkg3VerifiedPregnancy.Value
            End If

        End If

    End Sub

End Class
