#Region " Imports "

Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Security

Imports WIC.Shared.Validator
Imports WIC.Participant
Imports Infragistics.Win.UltraWinEditors
Imports System.Drawing.Design

Imports Infragistics.Win

#End Region

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region " Public Properties "

    Public ReadOnly Property SelectedTabText() As String
        Get
            ' This throws a NullReferenceException if no tab is selected.
            Return utabHealthInformation.SelectedTab.Text

        End Get
    End Property

    Public ReadOnly Property MotherOnWic As Boolean
        Get
            Return chkMotherOnWic.Checked
        End Get
    End Property

    Public ReadOnly Property IBPButtonFocus As Boolean
        Get
            Return mIBPButtonFocus
        End Get
    End Property

    Public ReadOnly Property PassedVerification As Boolean
        Get
            Return mPassedVerification
        End Get
    End Property

    Public Property TerminateMother As Boolean
        Get
            Return mTerminateMother
        End Get
        Set(value As Boolean)
            mTerminateMother = value
        End Set
    End Property

#End Region

    Private Property InitChkBFNowState As Boolean
        Get
            Return mInitChkBFNowState
        End Get
        Set(value As Boolean)
            mInitChkBFNowState = value
        End Set
    End Property

    Private Property InitChkBFBeyondOneYr As Boolean
        Get
            Return mInitChkBFBeyondOne
        End Get
        Set(value As Boolean)
            mInitChkBFBeyondOne = value
        End Set
    End Property

    Private Property InitCboBFAmount As String
        Get
            Return mInitCboBFAmount
        End Get
        Set(value As String)
            ' Nothing is stored as an empty string, so later comparisons on the initial amount
            ' need no null check.
            If IsNothing(value) Then
                mInitCboBFAmount = String.Empty
            Else
                mInitCboBFAmount = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copies screen values into the participant model only when the current staff member has Write
    ''' permission on participants. Without it the model is left untouched.
    ''' </summary>
    protected overrides Sub OnGetControlValues()
#Region " Variables "

        Dim lHousehold As Household
#End Region
#Region " Get Model Data "
        ' The household is fetched once and cached on the participant, because the smoking code
        ' below is written onto it.
        If mParticipant.Household Is Nothing Then
            lHousehold = Instance.ParticipantServicesAgent.GetHousehold(mParticipant.Member.HouseholdId)
            mParticipant.Household = lHousehold
        End If

        'Quick change to Security Code
        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.Participant) Then
            'DO NOT CHANGE THIS TO BUSINESS CODES UNTIL CLARIFIED BY USER, 
            ' CHANGED 8/17/2010, RIGHT NOW ASSERTS IF STATUS LABEL IS NULL AS IT BECOMES A BLANK SCREEN IF CODES HAVE BEEN CHANGED

            '--------------------------------------------------------------------------------
            'Business Rule:
            '--------------------------------------------------------------------------------
            'The system shall map the participant's Caseload Assignment option to the correct 
            'tab on the Health Information panel.
            '	Caseload Assignment option	    Health Information Tab
            '	Pregnant                        Pregnant
            '	Caseload Pregnant              Pregnant
            '	Postpartum                      Pregnant
            '	Caseload Postpartum            Pregnancy/Child History
            '	Breastfeeding                   Pregnant
            '	Caseload Breastfeeding         Pregnancy/Child History
            '	Non-breastfeeding               Pregnant
            '	Caseload Non-breastfeeding     Pregnancy/Child History
            '	Infant                          Child
            '	Caseload Infant                Child
            '	Child                           Child
            '	Caseload Child                 Child
            '--------------------------------------------------------------------------------

            'If there is a Child exist, show it in the Pregnancy tab
            If mWicStatusCode = WIC.Common.Enums.WicStatusCode.Child OrElse _
               (mWicStatusCode = WIC.Common.Enums.WicStatusCode.Infant AndAlso mParticipant.Pregnancy Is Nothing) Then
                OnGetControlValuesInfantChild()

            ElseIf mWicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
                OnGetControlValuesPregnant()

            ElseIf mWicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding OrElse _
                mWicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding Then
                OnGetControlValuesBFandNonBF()
            End If

            ' Save Household Environment combo data back to appropriate child record. 
            Dim lstringHouseholdSmokingCode As String = ""

            ' A child record takes precedence. When one exists, the postpartum and pregnancy
            ' smoking combos are never read.
            If Not (mParticipant.Child Is Nothing) Then

                If Not (Me.ucboHouseholdSmokingChild.SelectedRow Is Nothing) Then
                    ' The SelectedRow check keeps Value from being read when nothing is chosen.
                    lstringHouseholdSmokingCode = Me.ucboHouseholdSmokingChild.Value.ToString
                    mParticipant.Child.HouseholdSmokingCode = lstringHouseholdSmokingCode
                End If

            Else 'If the member is pregnant or post-partem mother
                ' This block keys on the member's own status code, not on mWicStatusCode, which
                ' picks the tab above.
                If (mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding _
                    OrElse mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding) Then
                    If Not (mParticipant.Postpartum Is Nothing) Then
                        If Not (Me.ucboHouseholdSmokingPostpartum.SelectedRow Is Nothing) Then
                            lstringHouseholdSmokingCode = Me.ucboHouseholdSmokingPostpartum.Value.ToString
                            mParticipant.Postpartum.HouseholdSmokingCode = lstringHouseholdSmokingCode
                        End If
                    End If

                ElseIf mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
                    If Not (mParticipant.Pregnancy Is Nothing) Then
                        If Not (Me.ucboHouseholdSmokingPregnancy.SelectedRow Is Nothing) Then
                            lstringHouseholdSmokingCode = Me.ucboHouseholdSmokingPregnancy.Value.ToString
                            mParticipant.Pregnancy.HouseholdSmokingCode = lstringHouseholdSmokingCode
                        End If
                    End If

                End If
            End If


            ' The household code is overwritten only when one of the combos had a selected row.
            ' With no selection, the stored household value stays as it was.
            If lstringHouseholdSmokingCode <> "" Then
                mParticipant.Household.SmokingEnvironmentCode = lstringHouseholdSmokingCode
            End If
            'We get a null Child object when there is no child OR when there is an infant.
            If Not (mParticipant.Child Is Nothing) Then
                ' TV viewing is stored only on a child record, so infants and mothers never get
                ' it.
                If Not (Me.ucboTVVideoViewing.SelectedRow Is Nothing) Then
                    mParticipant.Child.TvVideoViewingCode = Me.ucboTVVideoViewing.Value.ToString()
                End If
            End If

        End If

#End Region
    End Sub

    ''' <summary>
    ''' Copies the postpartum tab into the model. Most fields are written only while their control
    ''' is enabled, so a disabled control keeps the stored value. The expected delivery date, LMP
    ''' date and both cigarette fields are not gated this way.
    ''' </summary>
    Private Sub OnGetControlValuesBFandNonBF()

#Region " Get Model Data "

        ' ( TAB - postpartum )

        If mParticipant.Postpartum Is Nothing Then
            ' A postpartum record is created on first save and tied to the member through the
            ' state WIC id.
            mParticipant.Postpartum = New Postpartum()
            mParticipant.Postpartum.StateWicId = mParticipant.Member.StateWicId
        End If

        ' Save the Actual Delivery Date to the model.

        If uccActualDeliveryDate.Enabled Then
            ' An empty calendar yields DBNull, which is stored as Date.MinValue to mean "no date".
            If uccActualDeliveryDate.Value Is DBNull.Value Then
                mParticipant.Postpartum.ActualDeliveryDate = Date.MinValue
            Else
                mParticipant.Postpartum.ActualDeliveryDate = uccActualDeliveryDate.Value
            End If
        End If

        If uccExpectedDeliveryPostpartum.Value Is DBNull.Value Then
            mParticipant.Postpartum.ExpectedDeliveryDate = Date.MinValue

        Else
            ' A non-null value that is not later than Date.MinValue leaves the stored date
            ' unchanged.
            If uccExpectedDeliveryPostpartum.Value > Date.MinValue Then
                mParticipant.Postpartum.ExpectedDeliveryDate = uccExpectedDeliveryPostpartum.Value
            End If
        End If

        '  save the Lmp Start Date to the model
        If uccLMPStartDatePostpartum.Value Is DBNull.Value Then
            mParticipant.Postpartum.LmpStartDate = Date.MinValue
        Else
            If uccLMPStartDatePostpartum.Value > Date.MinValue Then
                mParticipant.Postpartum.LmpStartDate = uccLMPStartDatePostpartum.Value
            End If
        End If

        ''''save Hospital Discharge Date
        If uccHospitalDischargeDate.Enabled Then
            If uccHospitalDischargeDate.Value Is DBNull.Value Then
                mParticipant.Postpartum.DischargeDate = Date.MinValue
            Else
                mParticipant.Postpartum.DischargeDate = uccHospitalDischargeDate.Value
            End If
        End If

        ' -- save weight gained
        If umeWeightGained.Enabled = True Then
            If umeWeightGained.Text.Trim <> String.Empty Then
                ' CType to Integer throws an InvalidCastException if the text is not numeric.
                ' Blank text stores zero.
                mParticipant.Postpartum.WeightGained = CType(umeWeightGained.Text, Integer)
            Else
                mParticipant.Postpartum.WeightGained = CType(0, String)
            End If
        End If

        ' -- save weight at delivery
        If umeWeightAtDelivery.Enabled = True Then
            If umeWeightAtDelivery.Text.Trim <> String.Empty Then
                mParticipant.Postpartum.WeightAtDelivery = CType(umeWeightAtDelivery.Text, Integer)
            Else
                mParticipant.Postpartum.WeightAtDelivery = CType(0, String)
            End If
        End If

        ' -- save id of the facility  - save value of CodeValueBaseControl.SelectedCodeValueItem
        If cboBirthingFacility.Enabled = True Then
            ' A SelectedIndex of -1 means no facility was picked, and that is stored as facility
            ' id 0.
            If cboBirthingFacility.SelectedIndex <> -1 Then
                mParticipant.Postpartum.HealthFacilityId = cboBirthingFacility.SelectedValue
            Else
                mParticipant.Postpartum.HealthFacilityId = 0
            End If
        End If

        ' -- save c section delivery checkbox
        If chkCSectionDelivery.Enabled = True Then
            mParticipant.Postpartum.HadCSection = chkCSectionDelivery.Checked
        End If

        '-- save controls on the second sub tab
        If chkDiabetesMellitusPP.Enabled = True Then
            mParticipant.Postpartum.DiabetesMellitus = chkDiabetesMellitusPP.Checked
            'Save the history of chronic disease
            mParticipant.Woman.HasHistoryDiabetesMellitus = chkDiabetesMellitusPP.Checked
        Else
            'save the history of chronic disease. Mother is not pregnant 
            'if pregnant then saving gestational disease. if no longer pregnant, save history of diabetes
            If chkDiabetesMellitusPP.Checked Then
                mParticipant.Woman.HasHistoryDiabetesMellitus = chkDiabetesMellitusPP.Checked
            End If
        End If


        If chkHypertensionPP.Enabled = True Then
            mParticipant.Postpartum.Hypertension = chkHypertensionPP.Checked
        End If

        If chkOnWicDuringPregnancy.Enabled = True Then
            mParticipant.Postpartum.WasOnWicDuringPregnancy = chkOnWicDuringPregnancy.Checked
        End If

        If chkDidNotRecPrenatalCarePP.Enabled = True Then
            mParticipant.Postpartum.HadNoPrenatalCare = chkDidNotRecPrenatalCarePP.Checked
        End If

        'if chkDidNotRecPrenatalCarePP is checked,
        ' -- set PrenatalCareBeganDate to empty
        If chkDidNotRecPrenatalCarePP.Checked Then
            ' Clearing happens before the prenatal date block below, so an enabled date box
            ' holding 7 characters still writes a date over this empty value.
            mParticipant.Postpartum.PrenatalCareBeganDate = ""
        End If
        '-- save the prenatal care date began 
        If umeDatePrenatalCareBeganPP.Enabled = True Then
            ' Text of length 1 or less is treated as empty. Only text of exactly 7 characters is
            ' converted. Any other length leaves the stored date unchanged.
            If umeDatePrenatalCareBeganPP.Text.Trim().Length > 1 Then 'text may have (/) as default text. need to strip it  

                If umeDatePrenatalCareBeganPP.Text.Trim().Length = 7 Then
                    mParticipant.Postpartum.PrenatalCareBeganDate = _
                        ConvertDateToString(umeDatePrenatalCareBeganPP.Text)
                End If
            Else
                mParticipant.Postpartum.PrenatalCareBeganDate = ""
            End If
        End If

        ' -- save average cigarettes per day during the final trimester of pregnancy 
        If umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text.Trim.Length <> 0 Then
            If umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text.Trim <> String.Empty Then
                mParticipant.Postpartum.FinalTrimesterCigerettesPerDay = CType(umeCigaretteUsagePerDay3MonthsPriorToPregnancyPP.Text, Integer)
            Else
                mParticipant.Postpartum.FinalTrimesterCigerettesPerDay = CType(0, String)
            End If
        End If


        ' --  save cigarettes per day  currently
        If umeCurrentCigarettesPerDayPP.Text.Trim().Length <> 0 Then
            If umeCurrentCigarettesPerDayPP.Text.Trim <> String.Empty Then
                mParticipant.Postpartum.CurrentCigarettesPerDay = umeCurrentCigarettesPerDayPP.Text
            Else
                mParticipant.Postpartum.CurrentCigarettesPerDay = "0"
            End If
        End If

        '-- save cigarettes per day change
        If cboSmokingChangePP.Enabled = True Then
            ' A combo with nothing selected stores an empty smoking change code.
            If cboSmokingChangePP.SelectedValue Is Nothing Then
                mParticipant.Postpartum.SmokingChangeCode = ""
            Else
                mParticipant.Postpartum.SmokingChangeCode = CType(cboSmokingChangePP.SelectedValue, String)
            End If
        End If

        '--  save the alcohol drink per week 3 months before pregnancy 
        If umeAlcDrinksPerWeek3MonthsPP.Enabled = True Then
            ' A blank box stores "0" rather than keeping the previous value.
            If umeAlcDrinksPerWeek3MonthsPP.Text.Trim.Length <> 0 Then
                mParticipant.Postpartum.FinalTrimesterDrinksPerWeek = umeAlcDrinksPerWeek3MonthsPP.Text
            Else
                mParticipant.Postpartum.FinalTrimesterDrinksPerWeek = "0"
            End If
        End If

        '-- save the alcohol drink per week currently 
        If umeAlcDrinksPerWeekCurrentPP.Enabled = True Then
            If umeAlcDrinksPerWeekCurrentPP.Text.Trim.Length <> 0 Then
                mParticipant.Postpartum.CurrentDrinksPerWeek = umeAlcDrinksPerWeekCurrentPP.Text
            Else
                mParticipant.Postpartum.CurrentDrinksPerWeek = "0"
            End If
        End If

        ' -- save Low Birth Weight checkbox 
        If chkLowBirthWeightPP.Enabled = True Then
            mParticipant.Postpartum.HadLowBirthWeight = chkLowBirthWeightPP.Checked
            ' The woman's history is only raised to True here. Unchecking the box clears the
            ' postpartum flag but never clears the history.
            If chkLowBirthWeightPP.Checked = True Then
                mParticipant.Woman.HasHistoryLowBirthWeight = mParticipant.Postpartum.HadLowBirthWeight
            End If

        End If

        '-- save Prematrure Birth checkbox 
        If chkPrematureBirthPP.Enabled = True Then
            ' Same rule as low birth weight: the premature birth history is set only when checked
            ' and is never cleared here.
            mParticipant.Postpartum.WasPrematureBirth = chkPrematureBirthPP.Checked
            If chkPrematureBirthPP.Checked = True Then
                mParticipant.Woman.HasHistoryofPrematureBirth = mParticipant.Postpartum.WasPrematureBirth
            End If
        End If

        ' ---save fetal death checkbox 
        If chkFetalOrNeonatalLossPP.Enabled = True Then
            ' Same rule as low birth weight: the neonatal death history is set only when checked
            ' and is never cleared here.
            mParticipant.Postpartum.HadNeonatalDeath = chkFetalOrNeonatalLossPP.Checked
            If chkFetalOrNeonatalLossPP.Checked = True Then
                mParticipant.Woman.HasHistoryofNeonatalDeath = mParticipant.Postpartum.HadNeonatalDeath
            End If
        End If

        '--save checkbox "Requires Food Package 3"
        If chkRequiresFoodPkg3.Enabled = True Then
            ' The checkbox's Checked state is not read. Only its Enabled state decides whether the
            ' verified date is written. Blank text or DBNull stores Date.MinValue as "no date".
            If uccFoodPkg3Verified.Value Is DBNull.Value OrElse uccFoodPkg3Verified.Text.Trim.Length = 0 Then
                mParticipant.Member.FoodPackage3VerifiedDate = Date.MinValue
            Else
                mParticipant.Member.FoodPackage3VerifiedDate = uccFoodPkg3Verified.Value
            End If
        End If


        'Save Multi-FetalGestation
        If chkMultiFetalGestationPP.Enabled = True Then
            mParticipant.Postpartum.MultiFetalGestation = chkMultiFetalGestationPP.Checked
        End If

        'Save gestational diabetes
        If chkHistoryOfGestationalDiabetesPP.Enabled = True Then
            ' Gestational diabetes and preeclampsia are stored only on the woman's history, and
            ' both True and False are written.
            mParticipant.Woman.HasHistoryGestationalDiabetes = chkHistoryOfGestationalDiabetesPP.Checked
        End If

        'Save preclampsia
        If chkHistoryOfPreeclampsiaPP.Enabled = True Then
            mParticipant.Woman.HasHistoryPreeclampsia = chkHistoryOfPreeclampsiaPP.Checked

        End If

        ' Only the postpartum record is set here.
        If chkLiveBirth18Months.Enabled = True Then ' may be more rules that can overwrite in pregnant sub tab 
            mParticipant.Postpartum.LiveBirthWithin18Months = chkLiveBirth18Months.Checked

        End If
#End Region
    End Sub

End Class
