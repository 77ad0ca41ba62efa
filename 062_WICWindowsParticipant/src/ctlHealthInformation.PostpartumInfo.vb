' Checks, loads and locks the postpartum section of a participant health form. The verify methods
' add Block-level broken rules to the shared mBrokenRules collection, each keyed by a field name.
' Their messages are resource strings whose "{Control Label}" placeholder is replaced by the
' caption of the related label. VerifyPostpartumInfo only appends to the collection, while
' VerifyRequiredFoodPacakageIII clears it first and throws FormVerificationException when anything
' was added. InitializePostpartumInfoControls blanks the inputs, binds the lookup combos and then
' copies values from mParticipant.Postpartum and mParticipant.Woman. The two Modify methods set
' which inputs are enabled, and since nearly every check skips disabled controls, that enabling
' decides which rules can fire.
Imports DRALENIA.BPDS

Partial Public Class ctlHealthInformation
    Inherits WIC.Windows.Participant.ctlParticipantControlBase


#Region " Verify "

    ''' <summary>
    ''' Appends to mBrokenRules without clearing it, so the caller must clear it beforehand. Date
    ''' pickers are tested with IsDate on their Value, so an empty or non-date value counts as
    ''' missing.
    ''' </summary>
    Private Sub VerifyPostpartumInfo()

        Dim cacheRules As WIC.LocalCache.BusinessRules

        cacheRules = New WIC.LocalCache.BusinessRules

        ' Every required-field check is gated on the control being enabled, so a disabled field
        ' never yields a rule however empty it is.
        If uccActualDeliveryDate.Enabled Then
            If Not IsDate(uccActualDeliveryDate.Value) Then
                '#10032: {Control Label} is a required field.
                mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblActualDeliveryDate.Text), "", "ActualDeliveryDate")
            End If
        End If

        If uccLMPStartDatePostpartum.Enabled Then
            If Not IsDate(uccLMPStartDatePostpartum.Value) Then
                '#10032: {Control Label} is a required field.
                mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", lblLMPStartDatePostpartum.Text), "", "LMPStartDatePostpartum")
            End If
        End If

        If uccExpectedDeliveryPostpartum.Enabled Then
            If Not IsDate(uccExpectedDeliveryPostpartum.Value) Then
                '#10032: {Control Label} is a required field.
                mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", lblExpectedDeliveryPostpartum.Text), "", "ExpectedDeliveryPostpartum")
            End If
        End If

        If uccHospitalDischargeDate.Enabled Then
            If Not IsDate(uccHospitalDischargeDate.Value) Then
                ' An empty discharge date blocks only when the cached business rule says the
                ' discharge date is required; otherwise it may stay blank.
                If WIC.LocalCache.BusinessRules.GetHospitalDischargeDateRequired() Then
                    '#10032: {Control Label} is a required field.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", lblHospitalDischargeDate.Text), "", "HospitalDischargeDate")
                End If

            End If
        End If

        ' Text is trimmed before the length test, so a weight holding only spaces counts as
        ' missing.
        If umeWeightGained.Text.Trim.Length = 0 AndAlso umeWeightGained.Enabled Then
            '#10032: {Control Label} is a required field.
            mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblWeightGained.Text), "", "WeightGainedDuringPregnancy")
        End If

        If umeWeightAtDelivery.Text.Trim.Length = 0 AndAlso umeWeightAtDelivery.Enabled Then
            '#10032: {Control Label} is a required field.
            mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblWeightAtDelivery.Text), "", "WeightAtDelivery")
        End If

        ' A SelectedIndex of -1 means no facility was chosen. Whether that blocks depends on
        ' IsRequired for "BirthFacility" under the current WIC status and VOC certification flag.
        If Me.cboBirthingFacility.SelectedIndex = -1 AndAlso Me.cboBirthingFacility.Enabled = True Then
            If IsRequired("BirthFacility", mWicStatus, mIsVocCertification) Then
                '#10041: {Control Label} is a required selection.
                mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblBirthingFacility.Text), "", "BirthingFacility")
            End If
        End If
        If Me.umeDatePrenatalCareBeganPP.Enabled Then
            ' Slashes are removed before measuring, so a field holding only the date separators,
            ' such as " / ", counts as empty.
            If umeDatePrenatalCareBeganPP.Text.Trim.Replace("/", "").Trim.Length = 0 Then
                ' Ticking the did-not-receive-prenatal-care box waives the missing date.
                If chkDidNotRecPrenatalCarePP.Checked = False Then
                    '#10093: Date Prenatal Care Began is a required field.  If did not receive prenatal care then Check box.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10093D), "", "DatePrenatalCareBeganPostpartum")
                End If

            Else
                If chkDidNotRecPrenatalCarePP.Checked = False Then
                    ' Uses the shared utility ConvertDate, not the ConvertDate function defined
                    ' below in this class.
                    If Not WIC.Common.Utilities.IsDate(WIC.Common.Utilities.ConvertDate(umeDatePrenatalCareBeganPP.Text)) Then
                        '#10004: Invalid date entered.
                        mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10004D), "", "DatePrenatalCareBeganPostpartum")
                    Else
                        Dim prenatalDBP As Date = WIC.Common.Utilities.ConvertDate(umeDatePrenatalCareBeganPP.Text)
                        ' Only dates after today block, so a care start date of today is accepted.
                        If prenatalDBP > Date.Today Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Block, "Date Prenatal Care Began cannot be greater than the current system date.", "", "DatePrenatalCareBeganPostpartum")
                        End If
                    End If

                End If

                ' Sits outside the check on the did-not-receive box, so it runs even when that box
                ' is ticked. Rule 10072 fires when care began 315 or more days before the actual
                ' delivery. For example, a start of 01/01 and a delivery of 11/15 in the same
                ' non-leap year gives a DateDiff of 318, so the rule is added.
                If umeDatePrenatalCareBeganPP.Enabled AndAlso umeDatePrenatalCareBeganPP.Text.Replace("/", "").Trim.Length > 0 _
                     AndAlso IsDate(uccActualDeliveryDate.Value) AndAlso _
                     WIC.Common.Utilities.IsDate(WIC.Common.Utilities.ConvertDate(umeDatePrenatalCareBeganPP.Text)) AndAlso _
                     DateDiff(DateInterval.Day, WIC.Common.Utilities.ConvertDate(umeDatePrenatalCareBeganPP.Text), CDate(uccActualDeliveryDate.Value)) >= 315 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10072D), "", "DatePrenatalCareBeganPostpartum")

                End If

            End If

        End If

        If umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Enabled Then
            ' The message label joins the group box caption and the field label so that the two
            ' cigarette fields can be told apart.
            If umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text.Trim.Length = 0 Then
                '#10032: {Control Label} is a required field.
                mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.grpCigaretteUsage.Text & " " & Me.lblCigarrettesPerDay3MonthsPP.Text), "", "CigarrettesPerDay3MonthsPP")
            End If

        End If

        If umeCurrentCigarettesPerDayPP.Enabled Then
            If umeCurrentCigarettesPerDayPP.Text.Trim.Length = 0 Then
                '#10032: {Control Label} is a required field.
                mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.grpCigaretteUsage.Text & " " & Me.lblCigarettesPerDayCurrentPP.Text), "", "CurrentCigarettesPerDayPP")
            End If

        End If

        ' The alcohol fields follow the same pattern as the cigarette fields, using the alcohol
        ' group caption as the prefix.
        If umeAlcDrinksPerWeek3MonthsPP.Text.Trim.Length = 0 AndAlso umeAlcDrinksPerWeek3MonthsPP.Enabled Then
            '#10032: {Control Label} is a required field.
            mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.grpAlcoholIntakePP.Text & " " & Me.lblAlcoholDrinksPerWeek3MonthsPP.Text), "", "AlcoholDrinksPerWeekPP")
        End If

        If umeAlcDrinksPerWeekCurrentPP.Text.Trim.Length = 0 AndAlso umeAlcDrinksPerWeekCurrentPP.Enabled Then
            '#10032: {Control Label} is a required field.
            mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.grpAlcoholIntakePP.Text & " " & Me.lblAlcoholDrinksPerWeekCurrent.Text), "", "AlcoholDrinksWeekCurrentPP")
        End If

        ' The verified date is required only when the food package III box is enabled and ticked
        ' and the date picker is enabled too.
        If chkRequiresFoodPkg3.Enabled AndAlso chkRequiresFoodPkg3.Checked AndAlso uccFoodPkg3Verified.Enabled AndAlso Not IsDate(uccFoodPkg3Verified.Value) Then
            '#10032: {Control Label} is a required field.
            mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblFoodPkg3Verified.Text), "", "DateVerified")
        End If
        cacheRules = Nothing
    End Sub

    ''' <summary>
    ''' Verifies required food package 3
    ''' </summary>
    Public Sub VerifyRequiredFoodPacakageIII()

        'check the necessary data
        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission _
            (WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ParticipantFoodPackageIII) Then
            'this is a valid user so verify the forms data

            Try
                ' Clearing here discards rules left from any earlier verification, so the
                ' exception below carries only food package III rules.
                mBrokenRules.Clear()
                ' When the certification has a VOC document, the method leaves before the count
                ' check, so no rules are gathered and no exception is thrown.
                If Not mParticipant.Certification Is Nothing AndAlso _
                   mParticipant.Certification.HasVocDocument Then
                    Exit Sub
                End If

                'verify the checkbox and the ucc if its checked and enabled.
                If chkRequiresFoodPkg3Child.Enabled AndAlso chkRequiresFoodPkg3Child.Checked Then
                    ' A date counts as missing when the picker's Value is DBNull or its text is
                    ' blank.
                    If uccFoodPkg3VerifiedChild.Value Is DBNull.Value OrElse _
                        uccFoodPkg3VerifiedChild.Text.Trim.Length = 0 Then
                        '#10032: {Control Label} is a required field
                        mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", lblFoodPkg3VerifiedChild.Text), "", "DateVerifiedChild")
                    End If
                End If

                ' The participant's own food package III date needs the checkbox and the date
                ' picker both enabled, whereas the child check above needs only the checkbox.
                If chkRequiresFoodPkg3.Enabled AndAlso chkRequiresFoodPkg3.Checked AndAlso uccFoodPkg3Verified.Enabled Then
                    If uccFoodPkg3Verified.Value Is DBNull.Value OrElse _
                        uccFoodPkg3Verified.Text.Trim.Length = 0 Then
                        '#10032: {Control Label} is a required field
                        mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", lblFoodPkg3Verified.Text), "", "DateVerified")
                    End If
                End If

                'now try the pregnancy
                If chkRequiresFoodPkg3Pregnancy.Enabled AndAlso chkRequiresFoodPkg3Pregnancy.Checked AndAlso uccFoodPkg3VerifiedPregnancy.Enabled Then
                    ' The pregnancy food package III date follows the same rule as the
                    ' participant's own date.
                    If uccFoodPkg3VerifiedPregnancy.Value Is DBNull.Value OrElse _
                        uccFoodPkg3VerifiedPregnancy.Text.Trim.Length = 0 Then
                        '#10032: {Control Label} is a required field
                        mBrokenRules.Add(Rule.LevelTypeEnum.Block, mResourceManager.GetString(10032D).Replace("{Control Label}", lblFoodPkg3VerifiedPregnancy.Text), "", "DateVerifiedPregnancy")
                    End If
                End If

            Catch ex As FormVerificationException
                'add to collection
                mBrokenRules.Add(ex.BrokenRules)
            End Try


            'throw the exception
            If mBrokenRules.Count > 0 Then
                ' Any FormVerificationException raised inside the Try has had its rules merged
                ' into the collection before this point. A user without update permission on food
                ' package III skips the whole method, including the clear.
                Throw New FormVerificationException(mBrokenRules)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Turns a month/year entry into a "month/01/year" string. For example, "03/2015" becomes
    ''' "03/01/2015". A short input with no "/" returns an empty string.
    ''' </summary>
    Public Shared Function ConvertDate(ByVal dateInput As String) As String

        Dim mmddyyyy As String = ""
        Dim parts() As String
        Dim year As String
        Dim month As String
        Dim day As String


        ' The length is measured after trimming, but the Split and Substring calls below work on
        ' the untrimmed input.
        If dateInput.Trim.Length <= 7 Then
            parts = Split(dateInput, "/")
            If parts.Length > 1 Then
                month = parts(0)
                year = parts(1)
                day = "01"
                mmddyyyy = month & "/" & day & "/" & year
                ConvertDate = mmddyyyy
            End If
        Else
            ' For inputs longer than seven characters, the first two characters are taken as the
            ' month and the next four as the year. For example, "03201500" becomes "03/01/2015".
            month = dateInput.Substring(0, 2)
            year = dateInput.Substring(2, 4)
            day = "01"

            mmddyyyy = month & "/" & day & "/" & year

        End If

        ConvertDate = mmddyyyy

    End Function

#End Region

#Region " Postpartum Info "

    ''' <summary>
    ''' Blanks every postpartum input first, so an absent or unsaved postpartum record leaves the
    ''' form empty. Saved values are copied only when mParticipant.Postpartum exists and is not new.
    ''' </summary>
    Private Sub InitializePostpartumInfoControls()

        Me.umeWeightGained.Text = String.Empty
        Me.umeWeightAtDelivery.Text = String.Empty
        Me.cboBirthingFacility.Text = String.Empty
        Me.chkCSectionDelivery.Checked = False
        Me.chkOnWicDuringPregnancy.Checked = False
        Me.chkDidNotRecPrenatalCarePP.Checked = False
        Me.chkDiabetesMellitusPP.Checked = False
        Me.chkHypertensionPP.Checked = False
        Me.chkLiveBirth18Months.Checked = False

        Me.umeDatePrenatalCareBeganPP.Text = String.Empty
        Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text = String.Empty
        Me.umeCurrentCigarettesPerDayPP.Text = String.Empty
        Me.umeAlcDrinksPerWeek3MonthsPP.Text = String.Empty
        Me.umeAlcDrinksPerWeekCurrentPP.Text = String.Empty

        LoadSmokeChangePP()


        ' Facilities are bound only once. LoadHealthFacility fills this combo only while pnlWomen
        ' is visible; otherwise it fills cboBirthFacility, and this combo stays empty until a
        ' later call.
        If Me.cboBirthingFacility.Items.Count <= 0 Then
            Me.LoadHealthFacility()
        End If

        chkLowBirthWeightPP.Checked = False
        chkPrematureBirthPP.Checked = False
        chkFetalOrNeonatalLossPP.Checked = False

        chkMultiFetalGestationPP.Checked = False
        chkHistoryOfGestationalDiabetesPP.Checked = False
        chkHistoryOfPreeclampsiaPP.Checked = False

        If Not mParticipant Is Nothing Then
            If Not mParticipant.Postpartum Is Nothing Then
                If Not mParticipant.Postpartum.IsNew Then

                    ' DateTime.MinValue marks an unset date. Delivery and discharge dates are
                    ' cleared to Nothing, but the expected delivery and LMP pickers below keep
                    ' whatever value they already held.
                    If mParticipant.Postpartum.ActualDeliveryDate <> DateTime.MinValue Then
                        ' Formatting to MM/dd/yyyy and converting back to Date drops any
                        ' time-of-day part.
                        uccActualDeliveryDate.Value = CType(Format(mParticipant.Postpartum.ActualDeliveryDate, "MM/dd/yyyy"), Date)
                    Else
                        uccActualDeliveryDate.Value = Nothing
                    End If

                    If mParticipant.Postpartum.DischargeDate <> DateTime.MinValue Then
                        uccHospitalDischargeDate.Value = CType(Format(mParticipant.Postpartum.DischargeDate, "MM/dd/yyyy"), Date)
                    Else
                        uccHospitalDischargeDate.Value = Nothing
                    End If

                    If mParticipant.Postpartum.ExpectedDeliveryDate <> DateTime.MinValue Then
                        uccExpectedDeliveryPostpartum.Value = CType(Format(mParticipant.Postpartum.ExpectedDeliveryDate, "MM/dd/yyyy"), Date)
                    End If

                    If mParticipant.Postpartum.LmpStartDate <> DateTime.MinValue Then
                        uccLMPStartDatePostpartum.Value = CType(Format(mParticipant.Postpartum.LmpStartDate, "MM/dd/yyyy"), Date)
                    End If
                    Me.umeWeightGained.Text = mParticipant.Postpartum.WeightGained
                    Me.umeWeightAtDelivery.Text = mParticipant.Postpartum.WeightAtDelivery

                    ' A facility id of 0 means no facility was recorded, so the selection is
                    ' cleared rather than matched.
                    If mParticipant.Postpartum.HealthFacilityId = 0 Then
                        Me.cboBirthingFacility.SelectedIndex = -1
                    Else
                        Me.cboBirthingFacility.SelectedValue = mParticipant.Postpartum.HealthFacilityId
                    End If

                    If mParticipant.Postpartum.HadCSection Then
                        chkCSectionDelivery.Checked = True
                    End If
                    If mParticipant.Postpartum.WasOnWicDuringPregnancy Then
                        chkOnWicDuringPregnancy.Checked = True
                    End If
                    ' A record of no prenatal care also disables the care date field, which turns
                    ' off that field's validation in VerifyPostpartumInfo. Nothing here re-enables
                    ' the field when the flag is false.
                    If mParticipant.Postpartum.HadNoPrenatalCare Then
                        chkDidNotRecPrenatalCarePP.Checked = True
                        umeDatePrenatalCareBeganPP.Enabled = False
                    End If


                    Me.umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text = mParticipant.Postpartum.FinalTrimesterCigerettesPerDay
                    Me.umeCurrentCigarettesPerDayPP.Text = mParticipant.Postpartum.CurrentCigarettesPerDay

                    'Smoking Change code
                    If mParticipant.Postpartum.SmokingChangeCode = String.Empty Then
                        Me.cboSmokingChangePP.SelectedIndex = -1
                    Else
                        Me.cboSmokingChangePP.SelectedValue = mParticipant.Postpartum.SmokingChangeCode
                    End If

                    Me.umeAlcDrinksPerWeek3MonthsPP.Text = mParticipant.Postpartum.FinalTrimesterDrinksPerWeek
                    Me.umeAlcDrinksPerWeekCurrentPP.Text = mParticipant.Postpartum.CurrentDrinksPerWeek

                    ' When the postpartum record has no care start date, the pregnancy record's
                    ' date is shown instead, if there is one.
                    If mParticipant.Postpartum.PrenatalCareBeganDate.Trim.Length <> 0 Then
                        Me.umeDatePrenatalCareBeganPP.Text = mParticipant.Postpartum.PrenatalCareBeganDate.Trim.ToString
                    ElseIf Not mParticipant.Pregnancy Is Nothing Then
                        Me.umeDatePrenatalCareBeganPP.Text = mParticipant.Pregnancy.PrenatalCareBeganDate.Trim.ToString
                    End If


                    ' Also ticks the matching non-postpartum box. The woman's history flags
                    ' further down can tick that box too, so it reflects either source while the
                    ' postpartum box reflects only this record.
                    If mParticipant.Postpartum.HadLowBirthWeight = True Then
                        chkLowBirthWeightPP.Checked = True
                        chkLowBirthWeight.Checked = True

                    End If

                    If mParticipant.Postpartum.WasPrematureBirth = True Then
                        chkPrematureBirthPP.Checked = True
                        chkPrematureBirth.Checked = True

                    End If

                    If mParticipant.Postpartum.HadNeonatalDeath = True Then
                        chkFetalOrNeonatalLossPP.Checked = True
                        chkFetalOrNeonatalLoss.Checked = True
                    End If

                    If mParticipant.Postpartum.MultiFetalGestation = True Then
                        chkMultiFetalGestationPP.Checked = True
                    End If

                    ' History flags from mParticipant.Woman are read without a null check, unlike
                    ' Postpartum.
                    If mParticipant.Woman.HasHistoryLowBirthWeight = True Then
                        chkLowBirthWeight.Checked = True
                    End If

                    If mParticipant.Woman.HasHistoryofPrematureBirth = True Then
                        chkPrematureBirth.Checked = True
                    End If

                    If mParticipant.Woman.HasHistoryofNeonatalDeath = True Then
                        chkFetalOrNeonatalLoss.Checked = True
                    End If

                    If mParticipant.Postpartum.Hypertension = True Then
                        chkHypertensionPP.Checked = True

                    End If

                    ' Current diabetes and a history of diabetes both tick the same postpartum
                    ' box, so it shows checked if either is true.
                    If mParticipant.Postpartum.DiabetesMellitus = True Then
                        chkDiabetesMellitusPP.Checked = True

                    End If

                    'added diabetes and history of diabetes mellitus checkboxes update 1/4/2016
                    If mParticipant.Woman.HasHistoryDiabetesMellitus = True Then
                        chkDiabetesMellitusPP.Checked = True
                    End If

                    ' Gestational diabetes and preeclampsia history tick both the postpartum box
                    ' and the box with the P suffix.
                    If mParticipant.Woman.HasHistoryGestationalDiabetes = True Then
                        chkHistoryOfGestationalDiabetesPP.Checked = True
                        chkHistoryOfGestationalDiabetesP.Checked = True
                    End If

                    If mParticipant.Woman.HasHistoryPreeclampsia = True Then
                        chkHistoryOfPreeclampsiaPP.Checked = True
                        chkHistoryOfPreeclampsiaP.Checked = True
                    End If

                    If mParticipant.Postpartum.LiveBirthWithin18Months = True Then
                        chkLiveBirth18Months.Checked = True
                    End If

                    ' Runs after the weights have been loaded, so the BMI uses the saved values.
                    CalculateBMIPP()

                End If
            End If
        End If

        'Supp Food Package III
        chkRequiresFoodPkg3.Checked = Not mParticipant Is Nothing AndAlso mParticipant.Member.FoodPackage3VerifiedDate <> DateTime.MinValue

        ' The checkbox above is ticked only when a participant exists and has a verified date.
        ' AndAlso short-circuits, so a missing participant leaves it unticked and this branch
        ' never reads mParticipant.
        If chkRequiresFoodPkg3.Checked Then
            uccFoodPkg3Verified.Value = mParticipant.Member.FoodPackage3VerifiedDate
        Else
            uccFoodPkg3Verified.Value = ""
        End If

        ' The date picker can be edited only while the box is both ticked and enabled.
        uccFoodPkg3Verified.Enabled = chkRequiresFoodPkg3.Checked AndAlso chkRequiresFoodPkg3.Enabled


    End Sub

    ''' <summary>
    ''' Populates the SmokingChangeCode Combobox with the smoking change types
    ''' from the local dictionary
    ''' </summary>
    Private Sub LoadSmokeChangePP()

        ' Fills the combo from the local dictionary's smoking change types, storing ExternalID as
        ' the value and showing Description.
        Dim rd As WIC.LocalCache.DictionaryListItems = New WIC.LocalCache.DictionaryListItems
        rd = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.SmokingChangeType, False, False)

        ' A new BindingContext gives the combo its own currency manager, so its selection does not
        ' follow other controls bound to the same list.
        Me.cboSmokingChangePP.BindingContext = New BindingContext
        With Me.cboSmokingChangePP
            .DataSource = rd
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            ' Set after binding so that no smoking change is preselected.
            .SelectedIndex = -1
        End With

        rd = Nothing

    End Sub

#Region " Health Facility (sometimes called Facility) "

    ''' <summary>
    ''' Returns health facilities from the local reference data.
    ''' </summary>
    Private Function GetHealthFacilities() As WIC.Common.HealthFacilities

        Dim healthFacilities As New WIC.Common.HealthFacilities
        Dim localReferenceData As New WIC.LocalCache.LocalReferenceData

        ' Fills the healthFacilities collection from the local HealthFacility table, using the
        ' health facility mappings.
        localReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.HealthFacility, WIC.Common.Mapping.HealthFacilityMapping.GetMappings, healthFacilities, Nothing, False)

        Return healthFacilities

    End Function

    ''' <summary>
    ''' Loads the health facility combo - both in participant form and in pregnancy form.
    ''' </summary>
    Private Sub LoadHealthFacility()

        Dim healthFacilities As New WIC.Common.HealthFacilities

        healthFacilities = GetHealthFacilities()

        ' Picks the combo by the visibility of pnlWomen. In the else branch SelectedIndex is not
        ' reset, so binding normally leaves the first facility selected.
        If Me.pnlWomen.Visible = True Then
            With Me.cboBirthingFacility
                .BindingContext = New BindingContext
                .DataSource = healthFacilities
                .ValueMember = "HealthFacilityId"
                .DisplayMember = "Name"
                .SelectedIndex = -1
            End With
        Else

            With Me.cboBirthFacility
                .BindingContext = New BindingContext
                .DataSource = healthFacilities
                .ValueMember = "HealthFacilityId"
                .DisplayMember = "Name"
            End With
        End If

        healthFacilities = Nothing

    End Sub

#End Region

    ''' <summary>
    ''' This method is called when the form is opened in the participant folder.  All controls
    ''' related to the postpartum information are disabled after opening the form
    ''' </summary>
    Private Sub ModifyPostpartumInfoControlsForParticipantFolder()

        'Disble all controls
        DisableAllControls()


        'PNCUpdate
        btnInfantsBornFromThisPregnancy.Enabled = True

        ' Inputs disabled by DisableAllControls stay disabled except for the few re-enabled here,
        ' and only in edit mode. Those few also need a pending, valid certification and a
        ' mid-certification assessment that is absent or valid.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Edit Then
            'Enable controls to edit the postpartum information.


            If Not mParticipant.Certification Is Nothing Then

                ' With no certification, or one that is not both pending and valid, every
                ' postpartum input stays disabled even in edit mode.
                If mParticipant.Certification.IsPending AndAlso mParticipant.Certification.IsValid Then

                    If mParticipant.MidCertificationAssessment Is Nothing OrElse mParticipant.MidCertificationAssessment.IsValid Then
                        chkRequiresFoodPkg3.Enabled = True
                        uccFoodPkg3Verified.Enabled = True

                        uccActualDeliveryDate.Enabled = True
                        uccExpectedDeliveryPostpartum.Enabled = True
                        uccLMPStartDatePostpartum.Enabled = True

                        chkHypertensionPP.Enabled = True
                    End If
                End If
            End If
        Else
            ' Outside edit mode, these inputs are switched off explicitly as well.
            chkRequiresFoodPkg3.Enabled = False
            uccFoodPkg3Verified.Enabled = False

            uccActualDeliveryDate.Enabled = False
            uccExpectedDeliveryPostpartum.Enabled = False
            uccLMPStartDatePostpartum.Enabled = False

            chkHypertensionPP.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' This method is called when the postpartum information is opened from the certification guided script.
    ''' </summary>
    Private Sub ModifyPostpartumInfoControlsForCertGuidedScript()

        'Enable controls to edit the postpartum information.

        If mWicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
            'Disble all controls
            DisableAllControls()
        Else
            ' Any WIC status other than pregnant makes the postpartum inputs editable; a pregnant
            ' status locks them all.
            EnablePostpartumInfoControls()
        End If

        'PNCUpdate
        btnInfantsBornFromThisPregnancy.Enabled = True

    End Sub

#End Region

End Class
