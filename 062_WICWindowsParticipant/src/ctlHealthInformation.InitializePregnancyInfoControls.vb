' Clears the pregnancy section of the health-information control and then fills it from the
' participant's pregnancy, postpartum and woman records. InitializePregnancyInfoControls resets
' the check boxes and text fields first. It calls LoadSmokeChange, LoadMultivitaminConsumption and
' LoadBFAmtDuringPregnancy to bind the dictionary lists, so the later SelectedValue assignments
' have items to match. Values are copied only when the shared mParticipant has a Pregnancy that is
' not new, with history flags merged from Postpartum and Woman, and the method ends by
' recalculating BMI and the food package 3 state. EnablePregnantCurrentlyBFControls keeps the two
' currently-breastfeeding boxes from both being checked and enables the verified date and amount
' controls to match.
#Region " Imports "

Imports WIC.Windows.Common
Imports WIC.LocalCache

Imports CMConst = WIC.Windows.Common.Constants

#End Region

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

    ''' <summary>
    ''' Sets which breastfeeding controls can be used from the current check states. The child box
    ''' is tested first, so if both boxes are somehow checked the child branch wins and the amount
    ''' combo stays disabled.
    ''' </summary>
    Private Sub EnablePregnantCurrentlyBFControls()
        ' Always True, so each comparison below only asks whether that check box is checked.
        Dim isCurrentlyBFInfantPregChecked As Boolean = True

        ' Child box checked: the infant box is locked so both cannot be ticked, and a verified
        ' date is allowed but no amount.
        If isCurrentlyBFInfantPregChecked = chkCurrentlyBFChildPregnancy.Checked Then
            chkCurrentlyBFChildPregnancy.Enabled = True
            chkCurrentlyBFInfantPregnancy.Enabled = False
            uccBFVerifiedDatePregnancy.Enabled = True
            cboBreastfeedamount.Enabled = False
        ElseIf isCurrentlyBFInfantPregChecked = chkCurrentlyBFInfantPregnancy.Checked Then
            ' Only the infant box is checked: the child box is locked, and both the verified date
            ' and the amount are allowed.
            chkCurrentlyBFChildPregnancy.Enabled = False
            chkCurrentlyBFInfantPregnancy.Enabled = True
            uccBFVerifiedDatePregnancy.Enabled = True
            cboBreastfeedamount.Enabled = True
        Else
            ' Neither box is checked, so either may be chosen, and there is nothing to date or
            ' measure yet.
            chkCurrentlyBFChildPregnancy.Enabled = True
            chkCurrentlyBFInfantPregnancy.Enabled = True
            uccBFVerifiedDatePregnancy.Enabled = False
            cboBreastfeedamount.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the pregnancy controls to blank defaults, then overwrites them from mParticipant.
    ''' Because of that order, a field the record leaves unset keeps its blank default. Check boxes
    ''' are set only when a flag is True.
    ''' </summary>
    Private Sub InitializePregnancyInfoControls()

        chkExpectingMultipleBirths.Checked = False
        chkPlanedCSection.Checked = False
        chkLiveBirth18MonthsPreg.Checked = False
        lblAgeAtConceptionValue.ForeColor = System.Drawing.SystemColors.Highlight
        chkHasNotYetReceivedPrenatalCare.Checked = False
        chkHypertensionP.Checked = False
        chkDiabetesMellitusP.Checked = False
        chkGestationalDiabetesP.Checked = False
        umePrePregnancyWeight.Text = String.Empty
        umeNumberOfPregnancies.Text = String.Empty
        umeNumberOfLiveBirths.Text = String.Empty
        umeNumberOfWicPregnancies.Text = String.Empty
        umeNumOfPrevPreg20OrMoreWeeks.Text = String.Empty
        umeLastPregnancyEnded.Text = String.Empty
        umeCigsPerDay3MonthsPPreg.Text = String.Empty
        umeCigarettesPerDayCurrent.Text = String.Empty
        ' Binds the smoking-change list now so that SelectedValue can match a stored code further
        ' down.
        LoadSmokeChange()
        umeAlcDrinksPerWeek3Months.Text = String.Empty
        umeAlcDrinksPerWeekCurrent.Text = String.Empty
        chkLowBirthWeight.Checked = False
        chkPrematureBirth.Checked = False
        chkFetalOrNeonatalLoss.Checked = False
        chkHistoryOfGestationalDiabetesP.Checked = False
        chkHistoryOfPreeclampsiaP.Checked = False
        LoadMultivitaminConsumption()
        LoadBFAmtDuringPregnancy()
        'Set up the Minimum Date for the BF Date Verified component
        uccBFVerifiedDatePregnancy.CalendarInfo.MaxDate = Today
        ' Entries after today are refused by the picker, and entries from before the minimum date
        ' are refused too.
        uccBFVerifiedDatePregnancy.CalendarInfo.MinDate = New Date(1980, 1, 1)   'Need an arbitrary minimum date

        ' With no participant, only the blank defaults and the food package 3 reset at the end
        ' apply.
        If Not mParticipant Is Nothing Then

            ' A new pregnancy keeps the blank defaults, but CalculateBMI and the permission check
            ' below still run.
            If Not mParticipant.Pregnancy Is Nothing AndAlso Not mParticipant.Pregnancy.IsNew Then

                ' An unset value compares equal to Nothing, so the picker keeps whatever it
                ' already held.
                If mParticipant.Pregnancy.ExpectedDeliveryDate <> Nothing Then
                    uccExpectedDeliveryDate.Value = mParticipant.Pregnancy.ExpectedDeliveryDate
                End If

                ' Only a True flag is copied; False leaves the box unchecked from the reset above.
                If mParticipant.Pregnancy.IsExpectingMultipleBirths Then
                    chkExpectingMultipleBirths.Checked = True
                End If

                If mParticipant.Pregnancy.LmpStartDate <> Nothing Then
                    uccLMPStartDate.Value = mParticipant.Pregnancy.LmpStartDate
                End If

                If mParticipant.Pregnancy.HasPlannedCSection Then
                    chkPlanedCSection.Checked = True
                End If

                If mParticipant.Pregnancy.HasNoPrenatalCare Then
                    chkHasNotYetReceivedPrenatalCare.Checked = True
                End If

                'Populate Check Boxes Section Medical History
                If mParticipant.Pregnancy.Hypertension = True Then
                    chkHypertensionP.Checked = True
                End If

                If mParticipant.Pregnancy.DiabetesMellitus = True Then
                    chkDiabetesMellitusP.Checked = True
                End If

                If mParticipant.Pregnancy.GestationalDiabetes = True Then
                    chkGestationalDiabetesP.Checked = True
                End If

                If mParticipant.Pregnancy.LiveBirthWithin18Months Then
                    chkLiveBirth18MonthsPreg.Checked = True
                End If

                ' These two blocks run in sequence. If both flags are True, the child block runs
                ' second and unchecks the infant box. The child box stays disabled from the first
                ' block, so both boxes end up disabled with the child one checked.
                If mParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant Then
                    chkCurrentlyBFInfantPregnancy.Checked = True
                    chkCurrentlyBFChildPregnancy.Checked = False
                    chkCurrentlyBFChildPregnancy.Enabled = False
                Else
                    chkCurrentlyBFInfantPregnancy.Checked = False
                End If

                If mParticipant.Pregnancy.IsCurrentlyBreastfeedingChild Then
                    chkCurrentlyBFChildPregnancy.Checked = True
                    chkCurrentlyBFInfantPregnancy.Checked = False
                    chkCurrentlyBFInfantPregnancy.Enabled = False
                Else
                    chkCurrentlyBFChildPregnancy.Checked = False
                End If

                ' A stored amount is shown only while the infant flag is set. Otherwise the
                ' selection is cleared even when a code is stored.
                If mParticipant.Pregnancy.BFAmtDuringPreg = String.Empty Then
                    cboBFAmtDuringPreg.SelectedItem = Nothing
                Else
                    If mParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant = False Then
                        cboBFAmtDuringPreg.SelectedItem = Nothing
                    Else
                        cboBFAmtDuringPreg.SelectedValue = mParticipant.Pregnancy.BFAmtDuringPreg
                    End If
                End If


                'Load the Breastfeeding verified date if it exists.
                If mParticipant.Pregnancy.BFVerifiedPregnancy <> Nothing Then
                    ' The stored date is kept only while one breastfeeding flag is set, and
                    ' DBNull.Value empties the picker.
                    If mParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant = True _
                        OrElse mParticipant.Pregnancy.IsCurrentlyBreastfeedingChild = True Then
                        uccBFVerifiedDatePregnancy.Value = mParticipant.Pregnancy.BFVerifiedPregnancy
                    Else
                        uccBFVerifiedDatePregnancy.Value = DBNull.Value
                    End If
                Else
                    uccBFVerifiedDatePregnancy.Value = DBNull.Value
                End If

                ' Only a six-character value is shown. For example, "012020" becomes "01/2020"
                ' (two characters, a slash, then the rest). Any other length, including blank,
                ' leaves the field empty.
                Dim displayText As String = mParticipant.Pregnancy.PrenatalCareBeganDate.Trim().ToString

                If displayText.Length = 6 Then
                    umeDatePrenatalCareBegan.Text = displayText.Substring(0, 2) & "/" & displayText.Substring(2)
                Else
                    umeDatePrenatalCareBegan.Text = String.Empty
                End If

                'Load UltraMaskedEdits of Medical History Postpartum

                umePrePregnancyWeight.Text = mParticipant.Pregnancy.PrePregnancyWeight

                umeNumberOfPregnancies.Text = mParticipant.Pregnancy.NumberofPregnancies

                umeNumberOfLiveBirths.Text = mParticipant.Pregnancy.NumberOfLiveBirths

                umeNumberOfWicPregnancies.Text = mParticipant.Pregnancy.NumberOfWicPregnancies

                ' Parity feeds the count of earlier pregnancies of 20 or more weeks.
                umeNumOfPrevPreg20OrMoreWeeks.Text = mParticipant.Pregnancy.Parity


                ' A blank or all-space code is skipped, leaving the field empty from the reset.
                If mParticipant.Pregnancy.LastPregnancyEndCode.Trim.Length <> 0 Then
                    umeLastPregnancyEnded.Text = mParticipant.Pregnancy.LastPregnancyEndCode.Trim.ToString

                End If

                umeCigsPerDay3MonthsPPreg.Text = mParticipant.Pregnancy.PrepregnancyCigarettesPerDay

                umeCigarettesPerDayCurrent.Text = mParticipant.Pregnancy.CurrentCigarettesPerDay

                ' An empty code clears the selection; otherwise the code is matched against the
                ' ExternalID value member bound in LoadSmokeChange.
                If mParticipant.Pregnancy.SmokingChangeCode = String.Empty Then
                    cboSmokingChange.SelectedItem = Nothing
                Else
                    cboSmokingChange.SelectedValue = mParticipant.Pregnancy.SmokingChangeCode
                End If

                ' The height field is not cleared by the reset above, so it changes only here.
                umePrePregnancyHeight.Text = mParticipant.Pregnancy.PrePregnancyHeight

                ' Both vitamin combos use the same rule as the smoking combo: an empty code means
                ' no selection.
                If mParticipant.Pregnancy.MultiVitaminUseBeforePregnancyCode = String.Empty Then
                    cboMultivitaminPriorToPreg.SelectedItem = Nothing
                Else
                    cboMultivitaminPriorToPreg.SelectedValue = mParticipant.Pregnancy.MultiVitaminUseBeforePregnancyCode
                End If

                If mParticipant.Pregnancy.MultiVitaminUseDuringPregnancyCode = String.Empty Then
                    cboMultivitaminDuringPreg.SelectedItem = Nothing
                Else
                    cboMultivitaminDuringPreg.SelectedValue = mParticipant.Pregnancy.MultiVitaminUseDuringPregnancyCode
                End If

                ' Called only after the pregnancy dates have been placed on the form.
                CalculateAgeAtConception()


                umeAlcDrinksPerWeek3Months.Text = mParticipant.Pregnancy.PrepregnancyDrinksPerWeek

                umeAlcDrinksPerWeekCurrent.Text = mParticipant.Pregnancy.CurrentDrinksPerWeek

                ' Each history box is checked when either the postpartum record or the woman's
                ' history reports the event. Woman is null-checked in each branch because it may
                ' be missing.
                If Not mParticipant.Postpartum Is Nothing Then

                    If mParticipant.Postpartum.HadLowBirthWeight Then
                        chkLowBirthWeight.Checked = True
                    ElseIf Not mParticipant.Woman Is Nothing AndAlso mParticipant.Woman.HasHistoryLowBirthWeight Then
                        chkLowBirthWeight.Checked = True
                    Else
                        chkLowBirthWeight.Checked = False
                    End If
                    If mParticipant.Postpartum.WasPrematureBirth Then
                        chkPrematureBirth.Checked = True
                    ElseIf Not mParticipant.Woman Is Nothing AndAlso mParticipant.Woman.HasHistoryofPrematureBirth Then
                        chkPrematureBirth.Checked = True
                    Else
                        chkPrematureBirth.Checked = False
                    End If

                    ' The postpartum 18-month box follows the Postpartum record only. It has no
                    ' fallback to Woman.
                    If mParticipant.Postpartum.LiveBirthWithin18Months Then
                        chkLiveBirth18Months.Checked = True
                    Else
                        chkLiveBirth18Months.Checked = False
                    End If
                    If mParticipant.Postpartum.HadNeonatalDeath Then
                        chkFetalOrNeonatalLoss.Checked = True
                    ElseIf Not mParticipant.Woman Is Nothing AndAlso mParticipant.Woman.HasHistoryofNeonatalDeath Then
                        chkFetalOrNeonatalLoss.Checked = True
                    Else
                        chkFetalOrNeonatalLoss.Checked = False
                    End If


                Else
                    'mParticipant.Postpartum is nothing
                    'get History of PreTerm, LBW and LossOfFetal from mParticipant.Woman 

                    If Not mParticipant.Woman Is Nothing AndAlso mParticipant.Woman.HasHistoryLowBirthWeight Then

                        ' Without a postpartum record, the woman's history alone decides these
                        ' three boxes.
                        chkLowBirthWeight.Checked = True


                    Else
                        chkLowBirthWeight.Checked = False
                    End If
                    If Not mParticipant.Woman Is Nothing AndAlso mParticipant.Woman.HasHistoryofPrematureBirth Then

                        chkPrematureBirth.Checked = True


                    Else
                        chkPrematureBirth.Checked = False
                    End If
                    If Not mParticipant.Woman Is Nothing AndAlso mParticipant.Woman.HasHistoryofNeonatalDeath Then

                        chkFetalOrNeonatalLoss.Checked = True


                    Else
                        chkFetalOrNeonatalLoss.Checked = False
                    End If
                End If

                ' Woman history drives the matching boxes in both the pregnancy and postpartum
                ' sections at once. It also overrides the diabetes mellitus box set from Pregnancy
                ' above. For example, Pregnancy.DiabetesMellitus True with
                ' HasHistoryDiabetesMellitus False ends unchecked.
                If Not mParticipant.Woman Is Nothing Then

                    If mParticipant.Woman.HasHistoryGestationalDiabetes Then

                        chkHistoryOfGestationalDiabetesP.Checked = True
                        chkHistoryOfGestationalDiabetesPP.Checked = True

                    Else
                        chkHistoryOfGestationalDiabetesP.Checked = False
                        chkHistoryOfGestationalDiabetesPP.Checked = False

                    End If

                    If mParticipant.Woman.HasHistoryPreeclampsia Then


                        chkHistoryOfPreeclampsiaP.Checked = True
                        chkHistoryOfPreeclampsiaPP.Checked = True

                    Else

                        chkHistoryOfPreeclampsiaP.Checked = False
                        chkHistoryOfPreeclampsiaPP.Checked = False

                    End If

                    If mParticipant.Woman.HasHistoryDiabetesMellitus Then

                        chkDiabetesMellitusP.Checked = True

                    Else
                        chkDiabetesMellitusP.Checked = False

                    End If

                End If

            End If

            ' Runs for any participant, whether or not pregnancy data was loaded.
            CalculateBMI()

            ' Only staff with update permission on pre-pregnancy BMI write the computed label
            ' value back into the pregnancy object. An empty label leaves the stored value
            ' untouched.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.UPDATE, WIC.Security.FeatureTypeEnum.PrePregnancyBMI) = True Then


                If lblBMIValue.Text <> "" Then
                    ' Convert.ToDecimal parses the label text with the current culture.
                    mParticipant.Pregnancy.PrepregBMI = Convert.ToDecimal(lblBMIValue.Text)

                End If
            End If

        End If


        ' Checked only when a participant exists and a verified date is recorded.
        chkRequiresFoodPkg3Pregnancy.Checked = Not mParticipant Is Nothing AndAlso Not mParticipant.Member.FoodPackage3VerifiedDate = Nothing
        If chkRequiresFoodPkg3Pregnancy.Checked Then
            uccFoodPkg3VerifiedPregnancy.Value = mParticipant.Member.FoodPackage3VerifiedDate
        Else
            ' The empty string clears the date shown.
            uccFoodPkg3VerifiedPregnancy.Value = ""
        End If
        ' The date can be edited only while the box is both checked and enabled.
        uccFoodPkg3VerifiedPregnancy.Enabled = (If(chkRequiresFoodPkg3Pregnancy.Checked AndAlso chkRequiresFoodPkg3Pregnancy.Enabled, True, False))

    End Sub

    ''' <summary>
    ''' Binds the breastfeeding-amount combo to the dictionary list, omitting the item whose
    ''' ExternalID is "4".
    ''' </summary>
    Private Sub LoadBFAmtDuringPregnancy()
        Dim dlistItemsBFAmtDuringPreg As DictionaryListItems = New DictionaryListItems
        Dim dlistitemBFAmtDuringPregException As DictionaryListItems = New DictionaryListItems


        dlistItemsBFAmtDuringPreg = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.BFAmountDuringPregnancy, True, False)
        Dim item As LocalCache.DictionaryListItem
        For Each item In dlistItemsBFAmtDuringPreg

            ' Items are compared by ExternalID string. Every item except "4" is copied into the
            ' bound list.
            If item.ExternalID = "4" Then

            Else

                dlistitemBFAmtDuringPregException.Add(item)
            End If


        Next


        With cboBFAmtDuringPreg
            ' A fresh BindingContext gives this combo its own currency manager, so its selection
            ' cannot move with another control bound to a related list.
            .BindingContext = New BindingContext
            .DataSource = dlistitemBFAmtDuringPregException
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"

            ' Starts with nothing selected until a stored value is applied.
            .SelectedIndex = -1
        End With

    End Sub


    ''' <summary>
    ''' Binds the change-in-smoking dictionary list to its combo, using ExternalID as the value and
    ''' Description as the text.
    ''' </summary>
    Private Sub LoadSmokeChange()

        Dim dlistItems As DictionaryListItems = New DictionaryListItems

        dlistItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ChangeInSmoking, False, False)
        ' Its own BindingContext keeps this combo's position independent of other bound controls.
        cboSmokingChange.BindingContext = New BindingContext


        With cboSmokingChange
            .DataSource = dlistItems
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With

        ' No selection until InitializePregnancyInfoControls applies a stored code.
        cboSmokingChange.SelectedIndex = -1
        ' Clears only the local variable; the combo still holds the list as its DataSource.
        dlistItems = Nothing

    End Sub

    ''' <summary>
    ''' Binds the multivitamin dictionary list to both the before-pregnancy and during-pregnancy
    ''' combos.
    ''' </summary>
    Private Sub LoadMultivitaminConsumption()

        Dim dlistitemsMultiVitPriPreg As DictionaryListItems = New DictionaryListItems
        Dim dlistitemsMultiVitDurPreg As DictionaryListItems = New DictionaryListItems

        dlistitemsMultiVitPriPreg = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.MultiVitaminConsumption, False, False)
        cboMultivitaminPriorToPreg.BindingContext = New BindingContext
        With cboMultivitaminPriorToPreg
            .DataSource = dlistitemsMultiVitPriPreg
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"

        End With
        cboMultivitaminPriorToPreg.SelectedIndex = -1


        ' A second list is fetched and each combo gets its own BindingContext, so choosing a value
        ' in one combo does not change the other.
        dlistitemsMultiVitDurPreg = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.MultiVitaminConsumption, False, False)
        cboMultivitaminDuringPreg.BindingContext = New BindingContext
        With cboMultivitaminDuringPreg
            .DataSource = dlistitemsMultiVitDurPreg
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"

        End With
        cboMultivitaminDuringPreg.SelectedIndex = -1

        ' Clearing the locals leaves both combos bound to their lists.
        dlistitemsMultiVitPriPreg = Nothing
        dlistitemsMultiVitDurPreg = Nothing

    End Sub


End Class
