' Validates the infant details entered on this form and fills its lookup controls from the local
' dictionary cache. Each load routine binds a combo or list box to a cached dictionary list, with
' ExternalID as the value and Description as the display text, and leaves it with nothing
' selected. Verify later treats SelectedIndex -1 on those controls as a missing entry. Verify
' collects every problem into the shared mBrokenRules collection and reports them all at once by
' throwing FormVerificationException, so a normal return is the only sign that the form passed.
' The mFlag field switches Verify to a short check for a newly added infant, and Verify sets it
' back to False on every exit.
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.Windows
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.Windows.Common.Participant
Imports WIC.Windows.Common.Printing
Imports WIC.Windows.FoodInstruments
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win

Partial Public Class frmAddInfantInfo

    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Runs range checks first on any fields that hold values. It then runs the required-entry
    ''' checks chosen by mFlag and by the infant's status at birth. Nothing is returned: the result
    ''' is either a normal return or a FormVerificationException that carries every collected rule.
    ''' </summary>
    Private Sub Verify()

        ' Most message templates come from this manager, with their {Control Label} placeholder
        ' replaced by the field's caption.
        Dim objResourceManager As New WIC.Common.ResourceManager()

        ' Clearing the rules and the halo highlighting first means each call reports only the
        ' form's current state, not results left from an earlier attempt.
        mBrokenRules.Clear()
        ClearHalo()

        Try
            ' This is the lower bound for every date on the form; it is calculated below before
            ' any date check uses it.
            Dim mBirthDateMin As Date
            Dim mNotAliveAtPostpartumVisit As String

            'Birth Weight and Height UOMs.
            If umeBirthWeightLbs.Enabled Then
                ' Range checks run only on non-blank entries; blanks are left to the
                ' required-entry checks further down. Val reads the leading number, so "41" fails
                ' the 40 lb limit while "40" passes, and text with no leading digits reads as 0.
                If umeBirthWeightLbs.Text.Trim().Length > 0 Then
                    If Val(umeBirthWeightLbs.Text) > 40 Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            objResourceManager.GetString(10054D).Replace( _
                                "{Control Label}", BirthWeightLbs).Replace("1", "0"), _
                            String.Empty, _
                            umeBirthWeightLbs.Tag)
                    End If
                End If
                ' Ounces accept 0 through 15, so "15" passes and "16" fails.
                If umeBirthWeightOzs.Text.Trim().Length > 0 Then
                    If Val(umeBirthWeightOzs.Text) > 15 Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            objResourceManager.GetString(10055D).Replace( _
                                "{Control Label}", BirthWeightOzs), _
                            String.Empty, _
                            umeBirthWeightOzs.Tag)
                    End If
                End If
                ' This check runs only when both parts are present. For example, 0 lbs with 0 ozs
                ' fails, while 0 lbs with 1 oz passes. The Replace changes the message only if the
                ' expanded template contains that exact phrase.
                If umeBirthWeightOzs.Text.Trim().Length > 0 And umeBirthWeightLbs.Text.Trim().Length > 0 Then
                    If Val(umeBirthWeightLbs.Text) = 0 And Val(umeBirthWeightOzs.Text) < 1 Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            mResourceManager.GetString(10032D).Replace( _
                                "{Control Label}", lblOzs.Text).Replace("An entry is required for the Ozs", _
                                                                        "Birth Weight must be greater than 0 ounces"), _
                            String.Empty, _
                            umeBirthWeightOzs.Tag)
                    End If
                End If
            End If
            ' Height is entered as whole inches (1 to 99) plus eighths of an inch (0 to 7). For
            ' example, 20 and 3/8 inches is entered as 20 and 3, and an eighths value of 8 fails.
            If umeBirthHeightIn.Enabled Then
                If umeBirthHeightIn.Text.Trim().Length > 0 Then
                    If Val(umeBirthHeightIn.Text) < 1 Or Val(umeBirthHeightIn.Text) > 99 Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            objResourceManager.GetString(10052D).Replace( _
                                "{Control Label}", BirthHeightIn), _
                            String.Empty, _
                            "BirthHeightIn")
                    End If
                End If
                If umeBirthHeight8ths.Text.Trim().Length > 0 Then
                    If Val(umeBirthHeight8ths.Text) > 7 Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            objResourceManager.GetString(10053D).Replace( _
                                "{Control Label}", BirthHeight8ths), _
                            String.Empty, _
                            "BirthHeight8ths")
                    End If
                End If
            End If


            'Breastfeeding (formerly Infant Nutrition) Section
            '*************************************************

            'Calculate the minimum infant 'birth date'
            mBirthDateMin = Date.Today.AddYears(-5)
            ' The floor starts at five years before today. A valid member date of birth replaces
            ' it outright, even when it is older than five years. Otherwise an actual delivery
            ' date is used only when it is later than the default: a delivery three weeks ago
            ' raises the floor to that day, while one six years ago leaves the five-year floor in
            ' place.
            If (Not mSelectedInfant.Member Is Nothing) AndAlso _
                IsDate(mSelectedInfant.Member.DateOfBirth) Then
                mBirthDateMin = mSelectedInfant.Member.DateOfBirth
            ElseIf (Not mParticipant.Postpartum Is Nothing) AndAlso _
                IsDate(mParticipant.Postpartum.ActualDeliveryDate) AndAlso _
                mParticipant.Postpartum.ActualDeliveryDate > mBirthDateMin Then
                mBirthDateMin = mParticipant.Postpartum.ActualDeliveryDate
            End If

            'Date Breastfeeding Verified
            If uccBreastfeedingVerifiedDate.Enabled AndAlso IsDate(uccBreastfeedingVerifiedDate.Value) Then
                ' Each date range check applies only when the control is enabled and holds a valid
                ' date, so an empty date raises no range error here. A date passes when it lies
                ' between mBirthDateMin and today, both ends included.
                If (uccBreastfeedingVerifiedDate.Value > Date.Today) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "Breastfeeding Verified Date must be equal to or less than today.", _
                        String.Empty, _
                        uccBreastfeedingVerifiedDate.Tag())
                End If
                If (uccBreastfeedingVerifiedDate.Value < mBirthDateMin) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "Breastfeeding Verified Date must be equal to or greater than the member's birth date.", _
                        String.Empty, _
                        uccBreastfeedingVerifiedDate.Tag)
                End If
            End If

            'Date Breastfeeding Began
            If uccBreastfeedingBeganDate.Enabled AndAlso IsDate(uccBreastfeedingBeganDate.Value) Then
                If (uccBreastfeedingBeganDate.Value > Date.Today) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "Breastfeeding Began Date must be equal to or less than today.", _
                        String.Empty, _
                        uccBreastfeedingBeganDate.Tag())
                End If
                If (uccBreastfeedingBeganDate.Value < mBirthDateMin) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "Breastfeeding Began Date must be equal to or greater than the member's birth date.", _
                        String.Empty, _
                        uccBreastfeedingBeganDate.Tag)
                End If
            End If

            'Date Breastfeeding Ended
            If uccBreastfeedingEndDate.Enabled AndAlso IsDate(uccBreastfeedingEndDate.Value) Then
                If (uccBreastfeedingEndDate.Value > Date.Today) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "Breastfeeding End Date must be equal to or less than today.", _
                        String.Empty, _
                        uccBreastfeedingEndDate.Tag())
                End If
                If (uccBreastfeedingEndDate.Value < mBirthDateMin) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "Breastfeeding End Date must be equal to or greater than the member's birth date.", _
                        String.Empty, _
                        uccBreastfeedingEndDate.Tag)
                End If
            End If

            'Date Breastfeeding Began and Ended
            If uccBreastfeedingBeganDate.Enabled And uccBreastfeedingEndDate.Enabled And IsDate(uccBreastfeedingBeganDate.Value) And IsDate(uccBreastfeedingEndDate.Value) Then
                ' Equal began and end dates pass; only a began date that falls after the end date
                ' fails.
                If uccBreastfeedingBeganDate.Value > uccBreastfeedingEndDate.Value Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "The Date Breastfeeding Began cannot be greater than the Date Breastfeeding Ended.", _
                        String.Empty, _
                        uccBreastfeedingBeganDate.Tag())
                End If
            End If

            'Date Solids Were Introduced
            If uccDateSolidsIntroduced.Enabled AndAlso IsDate(uccDateSolidsIntroduced.Value) Then
                If (CDate(uccDateSolidsIntroduced.Text) > Date.Today) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "Date Solids Were Introduced must be equal to or less than today.", _
                        String.Empty, _
                        uccDateSolidsIntroduced.Tag())
                End If
                If (uccDateSolidsIntroduced.Value < mBirthDateMin) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "Date Solids Were Introduced must be equal to or greater than the member's birth date.", _
                        String.Empty, _
                        uccDateSolidsIntroduced.Tag)
                End If
            End If

            ' When mFlag is set, only the linked-participant requirement is added to the range
            ' checks above. With no link items the rule is added and Exit Sub leaves early, but
            ' the Finally block still runs, so mFlag is reset and the exception is thrown.
            If mFlag Then
                'For newly adding infant
                If mParticipantLinkItems.Count = 0 Then
                    mBrokenRules.Add( _
                    LevelTypeEnum.Error, _
                    objResourceManager.GetString(10086D), _
                    String.Empty, _
                    "LinkedParticipant")
                    Exit Sub
                End If
            Else
                ' Everything from here runs only when mFlag is False.
                If cboInfantStatusAtBirth.SelectedIndex = -1 Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        objResourceManager.GetString(10041D).Replace( _
                        "{Control Label}", lblInfantStatusAtBirth.Text), _
                        String.Empty, _
                        "InfantStatusAtBirth")
                End If

                ' When the infant is marked as on WIC, both the state WIC ID and the state WIC
                ' name must be shown. Either label being blank or showing NotApplicable is an
                ' error.
                If chkInfantOnWIC.Checked And (lblStateWICIDVal.Text.Trim() = "" Or lblStateWICIDVal.Text = NotApplicable Or lblStateWICNMVal.Text.Trim() = "" Or lblStateWICNMVal.Text = NotApplicable) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, objResourceManager.GetString(10519D), "", "InfantOnWic")
                End If

                ' This holds the status's ExternalID, which LoadInfantStatusAtBirth binds as
                ' ValueMember, but only when the displayed status is the not-alive option. It
                ' stays empty otherwise, so the "1" test below can only match for that option.
                mNotAliveAtPostpartumVisit = String.Empty
                If cboInfantStatusAtBirth.Text = NotAliveAtPostpartumVisit Then
                    mNotAliveAtPostpartumVisit = cboInfantStatusAtBirth.SelectedValue
                End If

                ' The full set of required entries applies unless the status text is
                ' StillbornMiscarriageAbortion or the not-alive option carries value "1". In those
                ' two cases the Else branch applies rules that depend on each control's Enabled
                ' state.
                If (Not (cboInfantStatusAtBirth.Text = StillbornMiscarriageAbortion)) _
                   And (Not (mNotAliveAtPostpartumVisit = "1")) Then
                    If cboGender.SelectedIndex = -1 Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            objResourceManager.GetString(10032D).Replace( _
                            "{Control Label}", lblGender.Text), _
                            String.Empty, _
                            "Gender")
                    End If

                    ' IsRequired, called with the arguments shown and the VOC-certification flag,
                    ' decides whether birth height is mandatory. An empty height field is reported
                    ' only while it is enabled.
                    If IsRequired("BirthHeight", "I", mIsVocCertification) Then
                        If umeBirthHeightIn.Text.Trim() = String.Empty And umeBirthHeightIn.Enabled Then
                            mBrokenRules.Add( _
                               LevelTypeEnum.Error, _
                               objResourceManager.GetString(10032D).Replace( _
                               "{Control Label}", BirthHeightIn), _
                               String.Empty, _
                               "BirthHeightIn")
                        End If
                        If umeBirthHeight8ths.Text.Trim() = String.Empty And umeBirthHeight8ths.Enabled Then
                            mBrokenRules.Add( _
                               LevelTypeEnum.Error, _
                               objResourceManager.GetString(10032D).Replace( _
                               "{Control Label}", BirthHeight8ths), _
                               String.Empty, _
                               "BirthHeight8ths")
                        End If
                    End If

                    ' Birth weight is required when there is no certification or the certification
                    ' has no VOC document, unless the infant is in foster care. This check ignores
                    ' whether the weight fields are enabled. For example, a certification that has
                    ' a VOC document skips both weight rules.
                    If (mParticipant.Certification Is Nothing) OrElse (Not mParticipant.Certification.HasVocDocument) Then
                        If Not chkInfantInFosterCare.Checked Then
                            If umeBirthWeightLbs.Text.Trim() = String.Empty Then
                                mBrokenRules.Add( _
                                    LevelTypeEnum.Error, _
                                    objResourceManager.GetString(10032D).Replace( _
                                    "{Control Label}", BirthWeightLbs), _
                                    String.Empty, _
                                    "BirthWeightLbs")
                            End If

                            If umeBirthWeightOzs.Text.Trim() = String.Empty Then
                                mBrokenRules.Add( _
                                LevelTypeEnum.Error, _
                                objResourceManager.GetString(10032D).Replace( _
                                "{Control Label}", BirthWeightOzs), _
                                String.Empty, _
                                "BirthWeightOzs")
                            End If
                        End If
                    End If


                    If grpEverBreastFed.Enabled And (Not radEverBreastFedYes.Checked) And (Not radEverBreastFedNo.Checked) And (Not radEverBreastFedUnknown.Checked) Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            objResourceManager.GetString(10032D).Replace( _
                            "{Control Label}", grpEverBreastFed.Text), _
                            String.Empty, _
                            "EverBreastFed")
                    End If
                Else

                    ' In this branch, gender is required only while the combo is enabled, and the
                    ' message comes from a different template than in the branch above.
                    If cboGender.Enabled And cboGender.SelectedIndex = -1 Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            objResourceManager.GetString(10041D).Replace( _
                            "{Control Label}", lblGender.Text), _
                            String.Empty, _
                            "Gender")
                    End If


                    If IsRequired("BirthHeight", "I", mIsVocCertification) Then
                        If umeBirthHeightIn.Text.Trim() = String.Empty And umeBirthHeightIn.Enabled Then
                            mBrokenRules.Add( _
                               LevelTypeEnum.Error, _
                               objResourceManager.GetString(10032D).Replace( _
                               "{Control Label}", BirthHeightIn), _
                               String.Empty, _
                               "BirthHeightIn")
                        End If
                        If umeBirthHeight8ths.Text.Trim() = String.Empty And umeBirthHeight8ths.Enabled Then
                            mBrokenRules.Add( _
                               LevelTypeEnum.Error, _
                               objResourceManager.GetString(10032D).Replace( _
                               "{Control Label}", BirthHeight8ths), _
                               String.Empty, _
                               "BirthHeight8ths")
                        End If
                    End If

                    ' Unlike the branch above, a missing certification skips this requirement.
                    ' Weight is required only when a certification exists without a VOC document,
                    ' and only for enabled fields.
                    If (Not mParticipant.Certification Is Nothing) AndAlso (Not mParticipant.Certification.HasVocDocument) Then
                        If umeBirthWeightLbs.Enabled And umeBirthWeightLbs.Text.Trim() = String.Empty Then
                            mBrokenRules.Add( _
                                LevelTypeEnum.Error, _
                                objResourceManager.GetString(10032D).Replace( _
                                "{Control Label}", BirthWeightLbs), _
                                String.Empty, _
                                "BirthWeightLbs")
                        End If

                        If umeBirthWeightOzs.Enabled And umeBirthWeightOzs.Text.Trim() = String.Empty Then
                            mBrokenRules.Add( _
                                LevelTypeEnum.Error, _
                                objResourceManager.GetString(10032D).Replace( _
                                "{Control Label}", BirthWeightOzs), _
                                String.Empty, _
                                "BirthWeightOzs")
                        End If
                    End If

                    ' One of the three ever-breastfed options must be picked while the group is
                    ' enabled.
                    If grpEverBreastFed.Enabled And (Not radEverBreastFedYes.Checked) And (Not radEverBreastFedNo.Checked) And (Not radEverBreastFedUnknown.Checked) Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            objResourceManager.GetString(10032D).Replace( _
                            "{Control Label}", grpEverBreastFed.Text), _
                            String.Empty, _
                            "EverBreastFed")
                    End If
                End If

                'Date Breastfeeding Verified
                If uccBreastfeedingVerifiedDate.Enabled And (uccBreastfeedingVerifiedDate.Value Is DBNull.Value Or uccBreastfeedingVerifiedDate.Text = String.Empty) Then
                    ' This check and the ones below apply to both status branches. An enabled
                    ' verified date whose value is DBNull or whose text is empty counts as
                    ' missing.
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        objResourceManager.GetString(10032D).Replace( _
                        "{Control Label}", lblBreastfeedingVerifiedDate.Text), _
                        String.Empty, _
                        "BreastfeedingVerifiedDate")
                End If

                ' An amount is required only when the infant was ever breastfed, is breastfeeding
                ' now, and the combo is enabled with nothing selected; LoadBreastfeedAmount leaves
                ' it at -1.
                If cboBreastfeedAmount.Enabled And cboBreastfeedAmount.SelectedIndex = -1 And radEverBreastFedYes.Checked And chkBreastfeedingNow.Checked Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        objResourceManager.GetString(10032D).Replace( _
                        "{Control Label}", lblBreastfeedAmount.Text), _
                        String.Empty, _
                        "BreastfeedingAmount")
                End If

                ' Unlike the other dates, an enabled supplemental feeding date is always required.
                ' Only a valid date goes on to the checks against today and the birth-date floor.
                If uccDateOfSupplementalFeeding.Enabled Then
                    If Not IsDate(uccDateOfSupplementalFeeding.Value) Then
                        mBrokenRules.Add( _
                            LevelTypeEnum.Error, _
                            objResourceManager.GetString(10032D).Replace( _
                            "{Control Label}", "Date Supplemental Feeding Began"), _
                            String.Empty, _
                            uccDateOfSupplementalFeeding.Tag())
                    Else
                        If (CDate(uccDateOfSupplementalFeeding.Text) > Date.Today) Then
                            mBrokenRules.Add( _
                                LevelTypeEnum.Error, _
                                "Date Supplemental Feeding Began must be equal to or less than today.", _
                                String.Empty, _
                                uccDateOfSupplementalFeeding.Tag())
                        End If
                        If uccDateOfSupplementalFeeding.Value < mBirthDateMin Then
                            mBrokenRules.Add( _
                                LevelTypeEnum.Error, _
                                "Date Supplemental Feeding Began must be equal to or greater than the member's birth date.", _
                                String.Empty, _
                                uccDateOfSupplementalFeeding.Tag)

                        End If
                    End If
                End If

                ' The began date's range was checked earlier; this adds the required-entry rule,
                ' with a literal message instead of a resource template.
                If uccBreastfeedingBeganDate.Enabled And (uccBreastfeedingBeganDate.Value Is DBNull.Value Or uccBreastfeedingBeganDate.Text = String.Empty) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        "An entry is required for the Date Breastfeeding Began", _
                        String.Empty, _
                        "BreastfeedingBeganDate")
                End If
                ' An enabled but empty end date always produces an error. The caption-based
                ' required message is used when the infant is not breastfeeding now, and a
                ' separate resource message is used otherwise, so the first condition has to be
                ' tested before the ElseIf.
                If (uccBreastfeedingEndDate.Enabled And (uccBreastfeedingEndDate.Value Is DBNull.Value Or uccBreastfeedingEndDate.Text = String.Empty)) And (Not chkBreastfeedingNow.Checked) Then
                    mBrokenRules.Add( _
                       LevelTypeEnum.Error, _
                       objResourceManager.GetString(10032D).Replace( _
                       "{Control Label}", lblBreastfeedEndDate.Text), _
                       String.Empty, _
                       "BreastfeedingEndDate")
                ElseIf (uccBreastfeedingEndDate.Enabled And (uccBreastfeedingEndDate.Value Is DBNull.Value Or uccBreastfeedingEndDate.Text = String.Empty)) Then
                    mBrokenRules.Add( _
                       LevelTypeEnum.Error, _
                       objResourceManager.GetString(10004D), _
                       String.Empty, _
                       "BreastfeedingEndDate")
                End If

                ' A stop reason is required only when the infant is not breastfeeding now and the
                ' list is enabled.
                If lstBreastfeedReasonStopped.Enabled And lstBreastfeedReasonStopped.SelectedIndex = -1 And (Not chkBreastfeedingNow.Checked) Then
                    mBrokenRules.Add( _
                        LevelTypeEnum.Error, _
                        objResourceManager.GetString(10032D).Replace( _
                        "{Control Label}", lblBreastfeedReasonStopped.Text), _
                        String.Empty, _
                        "BreastfeedReasonStopped")
                End If

            End If
        Catch exp As Exception
            ' An unexpected exception is logged through HandleException and also recorded as a
            ' broken rule, so the caller still receives a FormVerificationException instead of the
            ' original exception.
            HandleException(exp, Me.Text)
            mBrokenRules.Add( _
                LevelTypeEnum.Error, _
                exp.Message, _
                String.Empty, _
                String.Empty)
        Finally
            ' Because mFlag is reset here, the newly-added path is taken for only one call. Every
            ' later call runs the full checks unless mFlag is set again.
            mFlag = False

            objResourceManager = Nothing

            ' Throwing from Finally covers the normal path, the early Exit Sub and the Catch path
            ' alike.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The ExternalID values bound here are the values Verify compares to "1" for the not-alive
    ''' status.
    ''' </summary>
    Private Sub LoadInfantStatusAtBirth()
        Dim mDictionaryListItems As WIC.LocalCache.DictionaryListItems
        Try
            mDictionaryListItems = New WIC.LocalCache.DictionaryListItems()
            mDictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.HealthStatus, False, False)
            With cboInfantStatusAtBirth
                ' A fresh BindingContext gives this combo its own currency manager, so its
                ' selection does not move with other controls bound to the same source.
                .BindingContext = New BindingContext
                .DataSource = mDictionaryListItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Starting with no selection makes Verify's SelectedIndex -1 test report the
                ' status as missing until the user picks one.
                .SelectedIndex = -1
            End With
        Catch exp As Exception
            ' Errors from the cache lookup or the binding reach the caller.
            Throw exp
        Finally
            ' Clearing the local variable only drops this reference; the control keeps its own
            ' reference through DataSource.
            mDictionaryListItems = Nothing
        End Try
    End Sub

    Private Sub LoadGender()
        'Explicitly called from DataBind.

        Dim mDictionaryListItems As WIC.LocalCache.DictionaryListItems
        Try
            'LocalCache is expecting this DisplayOrder in the Ref under External category.
            mDictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Gender, False, False)
            ' Binding this combo the same way as the status combo lets Verify's SelectedIndex -1
            ' test report a gender as missing until one is chosen.
            With cboGender
                .BindingContext = New BindingContext
                .DataSource = mDictionaryListItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch exp As Exception
            Throw exp
        Finally
            mDictionaryListItems = Nothing
        End Try
    End Sub

    Private Sub LoadBreastfeedAmount()
        Dim mDictionaryListItems As WIC.LocalCache.DictionaryListItems
        Try
            ' Unlike the other three lookups, this one passes True as the second GetList argument.
            mDictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BreastfeedAmounts, True, False)
            With cboBreastfeedAmount
                .BindingContext = New BindingContext
                .DataSource = mDictionaryListItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch exp As Exception
            Throw exp
        Finally
            mDictionaryListItems = Nothing
        End Try
    End Sub

    Private Sub LoadBreastfeedReasonStopped()
        Dim mDictionaryListItems As WIC.LocalCache.DictionaryListItems
        Try
            mDictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BreastfeedReasonStopped, False, False)
            ' Verify reads SelectedIndex on this list box, so leaving it at -1 means a stop reason
            ' counts as missing until the user chooses one.
            With lstBreastfeedReasonStopped
                .BindingContext = New BindingContext
                .DataSource = mDictionaryListItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch exp As Exception
            Throw exp
        Finally
            mDictionaryListItems = Nothing
        End Try
    End Sub

End Class
