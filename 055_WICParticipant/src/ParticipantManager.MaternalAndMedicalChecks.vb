Imports WIC.Common.DateTimeFunctions
Imports System.Data.SqlClient
Imports WIC.Common
Partial Public Class ParticipantManager
    Inherits Common.BusinessManagerBase

    'Risk Factor Codes : Start
    '010	Underweight infant
    '168	Family or personal history of diabetes mellitus
    '159	Some other nutritional risk problem -This calls for family or personal history of GDM.
    '159	Some other nutritional risk problem -This calls for family or personal history of PREECLAMPSIA.
    '215	History of low or very low birth weight (<5.5 lb)
    '229	Fatal or neonatal loss  
    '246	Under 18 years of age
    '245	Multifetal gestation
    '168 Categorical risk factor code for Diabetes
    '180 Categorical risk factor code for Hypertension
    '272	Cigarette smoking
    '272	Alcohol use
    '355	Pica
    '401 Homelessness
    '409 Migrancy
    '531	Exposure to cigarette smoke
    'Risk Factor Codes : End

    ''' <summary>
    ''' This subroutine will check whether the woman has a history of low birth weight.
    ''' If so, low birth weight risk factor will be assigned to this participant.
    ''' The rest of the rules for low birth weight will be processed in their respective client sections.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks></remarks>
    Private Sub CheckForLowBirthWeightWoman(ByVal participant As Participant)

        'Woman object must exist and must be initialized to process this risk factor.
        'Check whether woman object has history low birth weight risk factors.
        If WomanInfoAvailable(participant) AndAlso RiskFactorCanBeSystemAssigned(RiskFactorCode312, participant) Then

            If participant.Woman.HasHistoryLowBirthWeight Then
                'Check the reference high risk flag for this risk factor
                Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode312, participant)

                ' The woman-page history alone assigns this factor. High risk follows only the
                ' reference setting.
                AddRiskFactor(RiskFactorCode312, highRiskReferenceFlag, participant)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Chks whether the participant WIC status is Breastfeeding or Non breastfeeding, if so checks the woman info for ActualDeliveryDate.
    ''' If the date exists then deliveryDate,DeliveryMethod,NeonatalDeath have been entered, if so checks for HadNeonatalDeath field.
    ''' If participant WIC status is Pregnant,checks whether History Of Neonatal Death for Woman else neonatal Death for the child has occurred.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks></remarks>
    Private Sub CheckForFatalOrNeonatalLoss(ByVal participant As Participant)

        Try

            'Check this risk factor if allowed.
            If RiskFactorCanBeSystemAssigned(RiskFactorCode321, participant) Then

                'Check whether participant's WIC status is Non-Breastfeeding or Breastfeeding
                If (participant.Certification.WicStatusCode = Enums.WicStatusCode.BreastFeeding Or participant.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding) Then

                    'Check whether postpartum info is available
                    If PostpartumInfoAvailable(participant) Then

                        'In case the postpartum woman had a neonatal death.
                        If participant.Postpartum.HadNeonatalDeath Then

                            'Check the reference high risk flag for this risk factor
                            Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode321, participant)

                            ' Postpartum statuses look only at the current delivery's neonatal
                            ' death flag, not at the woman's history.
                            AddRiskFactor(RiskFactorCode321, highRiskReferenceFlag, participant)

                        End If

                    End If

                Else

                    'Check whether woman info is available.
                    If WomanInfoAvailable(participant) Then

                        'In case the woman has a history of neonatal death.
                        If participant.Woman.HasHistoryofNeonatalDeath Then

                            'Check the reference high risk flag for this risk factor
                            Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode321, participant)

                            ' Reached for every status other than breastfeeding and
                            ' non-breastfeeding, including pregnant, infant and child. For those
                            ' statuses the woman's history alone decides the factor.
                            AddRiskFactor(RiskFactorCode321, highRiskReferenceFlag, participant)

                        End If

                    End If

                End If

            End If

        Catch ex As Exception

            ' Rethrows with the original stack trace; the Try adds no handling of its own.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Chk whether System can assign risk factor as programatic field. Chk participant's LMP start date.
    ''' If LMP exists then pregnancy available for the current certication, so calc the age of the mother at that time,else
    ''' if LMP doesn’t exist chk whether the woman is currentlypostparum- calc the estimated LMP based on delivery date.
    ''' If LMP and PostDeliveryDate  does not exist or is null- calc using current date for the age of the mother.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks></remarks>
    Private Sub CheckForPregnancyAtYoungAge(ByVal participant As Participant)
        Dim ageInYrs As Integer
        Dim assignRSK As Boolean
        Dim highRisk As Boolean
        Dim age As Integer
        Dim highUpperAgeThreshold As Double
        Dim ageFoundFromLmp As Boolean
        Dim rfThresholds As RiskFactorThresholds
        Dim upperAgeThreshold As Double
        Dim tmpAge As TimeSpan
        Dim ageFrom As DateTime
        'Check if the risk factor can be assigned by the system
        If (RiskFactorCanBeSystemAssigned(RiskFactorCode331, participant)) Then


            'Check if the pregnancy information is available
            'if it is available then age calculation can be done based on the calculated LMP dates.
            'if it is not available then check if the postpartum info then calculate the LMp dates if it is not available
            'calculate the age based on the today's date.
            'Remember risk factor should be added even if postpartum info is not available

            'If the pregancy info exists
            If Not participant.Pregnancy Is Nothing Then

                ' For a Date, Nothing is the minimum date value, so this tests that an LMP was
                ' entered. When it was, the postpartum panel is not consulted.
                If participant.Pregnancy.LmpStartDate <> Nothing Then

                    ageInYrs = Common.Utilities.GetAgeInYears(participant.Member.DateOfBirth, participant.Pregnancy.LmpStartDate)
                    age = ageInYrs
                    ageFoundFromLmp = True
                Else
                    ageFoundFromLmp = False
                End If
            Else
                ageFoundFromLmp = False
            End If

            'If the pregnancy info does not exist For this cert,else check if the postpartum info if it does exist
            If Not ageFoundFromLmp Then
                If Not participant.Postpartum Is Nothing Then
                    If participant.Postpartum.ActualDeliveryDate <> Nothing Then

                        ' The estimated LMP is the delivery date minus 280 days, which is 40
                        ' weeks. The mother's age is then taken at the estimated start of that
                        ' pregnancy.
                        ageFrom = participant.Postpartum.ActualDeliveryDate.AddDays(-280)
                        tmpAge = participant.Member.DateOfBirth.Subtract(ageFrom)
                        ageInYrs = Common.Utilities.GetAgeInYears(participant.Member.DateOfBirth, ageFrom)
                        age = ageInYrs
                    Else
                        ' With no delivery date, age is measured at today's date. The same record
                        ' can pass the threshold today and fail it after a birthday.
                        tmpAge = System.DateTime.Today.Subtract(participant.Member.DateOfBirth)
                        ageInYrs = Common.Utilities.GetAgeInYears(participant.Member.DateOfBirth, System.DateTime.Today)
                        age = ageInYrs
                    End If
                Else
                    ' With no postpartum panel either, the factor is still evaluated, using the
                    ' age today.
                    tmpAge = System.DateTime.Today.Subtract(participant.Member.DateOfBirth)
                    ageInYrs = Common.Utilities.GetAgeInYears(participant.Member.DateOfBirth, System.DateTime.Today)
                    age = ageInYrs
                End If
            End If

            'Mantis 13247 Pregnancy/Postpartum age threshold value should be retrieved from xml
            upperAgeThreshold = 0
            highUpperAgeThreshold = 0


            'Chk the default low risk threshold and high risk threshold from xml
            'then sets the appropriate risk factors.
            rfThresholds = GetRiskFactorThresholds(RiskFactorCode331, participant, "S")
            ' A missing or empty "S" value falls back to 17 years. A non-empty value must convert
            ' with CDbl.
            If Not rfThresholds Is Nothing AndAlso rfThresholds.Count > 0 AndAlso rfThresholds(0).FieldValue <> "" Then
                upperAgeThreshold = CDbl(rfThresholds(0).FieldValue)
            Else
                upperAgeThreshold = 17
            End If

            ' Same lookup for the "H" rows, falling back to 15 years.
            rfThresholds = GetRiskFactorThresholds(RiskFactorCode331, participant, "H")
            If Not rfThresholds Is Nothing AndAlso rfThresholds.Count > 0 AndAlso rfThresholds(0).FieldValue <> "" Then
                highUpperAgeThreshold = CDbl(rfThresholds(0).FieldValue)
            Else
                highUpperAgeThreshold = 15
            End If


            ' Age 0 never assigns. With the defaults of 17 and 15, a mother aged 16 gets the risk
            ' factor without high risk, and one aged 15 gets it as high risk when the reference
            ' allows it.
            If (age <= upperAgeThreshold And age > 0) Then
                assignRSK = True
                'Check the high risk flag for this risk factor
                Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode331, participant)
                If (age <= highUpperAgeThreshold And highRiskReferenceFlag) Then

                    highRisk = True

                End If
            End If

            ' highRisk stays False unless both the high-risk age cut-off and the reference setting
            ' agree.
            If assignRSK Then
                AddRiskFactor(RiskFactorCode331, highRisk, participant)
            End If

        End If

    End Sub

    ''' <summary>
    ''' This checks to see if multi-fetal mother's age is less than or equal to 20 years and the multifetal mother has
    ''' 3 or more babies and sets the appropriate risk factors.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks></remarks>
    Private Sub CheckForHighParity(ByVal participant As Participant)

        ' Val returns 0 for empty or non-numeric parity text, so such a parity never reaches 3.
        ' Both conditions are evaluated because And does not short-circuit, and the age is taken
        ' at the LMP start date.
        If PregnancyAvailable(participant) AndAlso _
         RiskFactorCanBeSystemAssigned(RiskFactorCode333, participant) Then

            'Chk the age of the mother based on the LMP start date and chk  the parity and assign the appropriate risk factor.
            If Common.Utilities.GetAgeInYears(participant.Member.DateOfBirth, participant.Pregnancy.LmpStartDate) <= 20 And _
                (Val(participant.Pregnancy.Parity) >= 3) Then
                'Check the reference high risk flag for this risk factor
                Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode333, participant)

                AddRiskFactor(RiskFactorCode333, highRiskReferenceFlag, participant)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks if participant has no pre natal care since qualifying event to up to 6 month mark of infancy.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' If pregnant flow thru info for AccessToCare, LmpStartDate and PrenatalCareBeganDate are found on the AccessToCare subpanel
    ''' accordingly.
    ''' LmpStartDate - the date the woman had her first LMP.
    ''' PrenatalCareBeganDate - the date when the health professional first saw the mother.
    ''' Subtracting the LMP start date from today's date gives us the number of weeks around up to the current time when Lack/Inadequate
    ''' Prenatal risk factors need to be added to the client.
    ''' We do not check for risk factor thresholds here- absent of pre natal care- no flag to check if risk factor is high/low risk. 
    ''' </remarks>
    Private Sub CheckForLackOfInadeqautePrenatalCare(ByVal participant As Participant)
        Dim noPrenatalCare As Boolean
        If PregnancyAvailable(participant) AndAlso _
       RiskFactorCanBeSystemAssigned(RiskFactorCode334, participant) Then
            ' Without an LMP nothing is assigned, even when no prenatal care is marked.
            If participant.Pregnancy.LmpStartDate <> Nothing Then

                'Number of weeks of pregnancy since the LMP start date
                Dim pgAgeFromLmpInWeeks As Integer = DateAndTime.DateDiff(DateInterval.Day, participant.Pregnancy.LmpStartDate, DateAndTime.Today) / 7
                ' Only pregnancies longer than 13 weeks from the LMP are judged. Before that, the
                ' three-month rule below could not yet have been missed.
                If pgAgeFromLmpInWeeks > InfantChildLowerLimit6Month Then
                    ' An explicit no-care answer wins, and the care start date is then not read.
                    ' With neither answer nor date, nothing is assigned.
                    If participant.Pregnancy.HasNoPrenatalCare Then
                        noPrenatalCare = True
                    ElseIf participant.Pregnancy.PrenatalCareBeganDate.Trim().Length > 0 Then
                        ' lack or inadequate pre natal care
                        Dim prenatalCareBeganDate As Date
                        prenatalCareBeganDate = Common.Utilities.ConvertDate(participant.Pregnancy.PrenatalCareBeganDate)
                        ' DateDiff by month counts calendar month boundaries crossed, not full
                        ' months elapsed. An LMP on the last day of a month and care starting on
                        ' the first day of the fourth month after it counts as 4, though barely
                        ' three months have passed, so it is flagged.
                        Dim prenatalCareBeganDateLMP As Integer = DateAndTime.DateDiff(DateInterval.Month, participant.Pregnancy.LmpStartDate, prenatalCareBeganDate)
                        If prenatalCareBeganDateLMP > 3 Then
                            noPrenatalCare = True

                        End If
                    End If
                End If
                'Check the reference high risk flag for this risk factor
                If noPrenatalCare Then
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode334, participant)

                    AddRiskFactor(RiskFactorCode334, highRiskReferenceFlag, participant)
                End If


            End If

        End If


    End Sub


    ''' <summary>
    ''' Check pregnant WIC Status by the system from access to care info on pregnancy sub panel - multi fetal gestation and
    ''' if the system assigns risk factor 335. Check number of fetus at present pregnancy.
    ''' If the participant WIC status is Breast feeding and woman info  post partum subpanel has multiFetal gestation chk and set 
    ''' risk factor. 
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks></remarks>
    Private Sub CheckForMultifetalGestation(ByVal participant As Participant)

        If RiskFactorCanBeSystemAssigned(RiskFactorCode335, participant) Then

            ' Status is read from Member here, while CheckForFatalOrNeonatalLoss reads it from
            ' Certification.
            If participant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then

                If PregnancyAvailable(participant) Then

                    If participant.Pregnancy.IsExpectingMultipleBirths Then
                        'Check the reference high risk flag for this risk factor
                        Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode335, participant)

                        ' Pregnant participants use the current pregnancy's expected multiple
                        ' births. Postpartum participants use the postpartum panel below.
                        AddRiskFactor(RiskFactorCode335, highRiskReferenceFlag, participant)
                    End If

                End If

            ElseIf participant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding Or participant.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then


                If PostpartumInfoAvailable(participant) Then

                    If participant.Postpartum.MultiFetalGestation Then
                        'Check the reference high risk flag for this risk factor
                        Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode335, participant)

                        AddRiskFactor(RiskFactorCode335, highRiskReferenceFlag, participant)
                    End If

                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' To check and assign a maternal smoking risk factor based on a participant's WIC status, access to 
    ''' care for pregnant and post partum participants, and diet intake.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks></remarks>
    Private Sub CheckForMaternalSmoking(ByVal participant As Participant)
        ' Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode371, participant) Then

            'Check whether participant's WIC status is Pregnant
            If participant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then

                'Check whether pregnancy info is available
                If PregnancyAvailable(participant) Then

                    'if pregnant woman smoke 0 cigarettes per day , rsk factor is not assigned AND THE answer refused to answer
                    'then assign the risk factor
                    If participant.Pregnancy.CurrentCigarettesPerDay.Length > 0 Then
                        'Mantis 13247 These thresholds should be read from xml file
                        Dim lowThreshold As Double = 0
                        Dim highThreshold As Double = 0
                        ' With no "S" row the low threshold stays 0, so any count above zero
                        ' assigns.
                        Dim rfThresholds = GetRiskFactorThresholds(RiskFactorCode371, participant, "S")
                        If Not rfThresholds Is Nothing Then
                            If rfThresholds.Count > 0 Then
                                lowThreshold = CDbl(rfThresholds.Item(0).FieldValue)
                            End If
                        End If

                        rfThresholds = GetRiskFactorThresholds(RiskFactorCode371, participant, "H")
                        If Not rfThresholds Is Nothing Then
                            If rfThresholds.Count > 0 Then
                                highThreshold = CDbl(rfThresholds.Item(0).FieldValue)
                            End If
                        End If


                        If Convert.ToDouble(participant.Pregnancy.CurrentCigarettesPerDay) > lowThreshold And _
                                                                            participant.Pregnancy.CurrentCigarettesPerDay <> CStr(RefusedToAnswer) And participant.Pregnancy.CurrentCigarettesPerDay <> CStr(UnknownQuantity) Then
                            Dim highRisk As Boolean = False
                            ' With no "H" row the high threshold stays 0, so any assigned count is
                            ' high risk when the reference allows it. With S at 0 and H at 10, 5 a
                            ' day assigns without high risk, and 15 a day assigns as high risk.
                            If IsRiskFactorReferenceHighRisk(RiskFactorCode371, participant) And Convert.ToDouble(participant.Pregnancy.CurrentCigarettesPerDay) > highThreshold Then
                                highRisk = True
                            End If
                            AddRiskFactor(RiskFactorCode371, highRisk, participant)

                        End If

                    End If

                End If

                'Participant 's WIC status is either Non-breastfeeding or Breastfeeding then it is postpartum.
            ElseIf participant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding Or participant.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then

                'Check whether postpartum info is available
                If PostpartumInfoAvailable(participant) Then

                    ' Postpartum participants follow the same threshold rules as the pregnancy
                    ' branch, using the count from the postpartum panel.
                    If participant.Postpartum.CurrentCigarettesPerDay.Length > 0 Then
                        'Mantis 13247 These thresholds should be read from xml file
                        Dim lowThreshold As Double = 0
                        Dim highThreshold As Double = 0
                        Dim rfThresholds = GetRiskFactorThresholds(RiskFactorCode371, participant, "S")
                        If Not rfThresholds Is Nothing Then
                            If rfThresholds.Count > 0 Then
                                lowThreshold = CDbl(rfThresholds.Item(0).FieldValue)
                            End If
                        End If

                        rfThresholds = GetRiskFactorThresholds(RiskFactorCode371, participant, "H")
                        If Not rfThresholds Is Nothing Then
                            If rfThresholds.Count > 0 Then
                                highThreshold = CDbl(rfThresholds.Item(0).FieldValue)
                            End If
                        End If
                        If Convert.ToDouble(participant.Postpartum.CurrentCigarettesPerDay) > lowThreshold And _
                            participant.Postpartum.CurrentCigarettesPerDay <> CStr(RefusedToAnswer) And participant.Postpartum.CurrentCigarettesPerDay <> CStr(UnknownQuantity) Then
                            Dim highRisk As Boolean = False
                            If IsRiskFactorReferenceHighRisk(RiskFactorCode371, participant) And Convert.ToDouble(participant.Postpartum.CurrentCigarettesPerDay) > highThreshold Then
                                highRisk = True
                            End If
                            AddRiskFactor(RiskFactorCode371, highRisk, participant)

                        End If

                    End If

                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' To check and assign a maternal alcohol risk factor based on a participant's WIC status, access to 
    ''' care for pregnant and post partum participants, and diet intake.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks></remarks>
    Private Sub CheckForMaternalAlcohol(ByVal participant As Participant)
        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode372, participant) Then

            'Check whether pregnancy info is available
            If participant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then
                If PregnancyAvailable(participant) Then
                    If participant.Pregnancy.CurrentDrinksPerWeek.Length > 0 Then
                        'Mantis 13247 These thresholds should be read from xml file
                        Dim lowThreshold As Double = 0
                        Dim highThreshold As Double = 0
                        Dim rfThresholds = GetRiskFactorThresholds(RiskFactorCode372, participant, "S")
                        If Not rfThresholds Is Nothing Then
                            If rfThresholds.Count > 0 Then
                                lowThreshold = CDbl(rfThresholds.Item(0).FieldValue)
                            End If
                        End If

                        rfThresholds = GetRiskFactorThresholds(RiskFactorCode372, participant, "H")
                        If Not rfThresholds Is Nothing Then
                            If rfThresholds.Count > 0 Then
                                highThreshold = CDbl(rfThresholds.Item(0).FieldValue)
                            End If
                        End If


                        ' The "S" threshold decides assignment here, and the high-risk flag then
                        ' needs both the reference setting and the "H" threshold. Only pregnant participants are
                        ' evaluated, so breastfeeding and non-breastfeeding participants never get
                        ' this factor from this method.
                        If Convert.ToDouble(participant.Pregnancy.CurrentDrinksPerWeek) > lowThreshold And _
                                                                    participant.Pregnancy.CurrentDrinksPerWeek <> CStr(RefusedToAnswer) And participant.Pregnancy.CurrentDrinksPerWeek <> CStr(UnknownQuantity) Then
                            'Check the reference high risk flag for this risk factor
                            Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode372, participant) And Convert.ToDouble(participant.Pregnancy.CurrentDrinksPerWeek) > highThreshold

                            AddRiskFactor(RiskFactorCode372, highRiskReferenceFlag, participant)
                        End If

                    End If
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Pica is judged from the most recent diet intake only. The factor is added with the reference
    ''' high-risk setting.
    ''' </summary>
    Private Sub CheckForPica(ByVal participant As Participant)

        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode421, participant) Then

            'Check whether diet intake info is available
            If DietIntakeAvailable(participant) Then

                'Participant must answer whether he or she eats non-food item to have this risk factor assigned.
                'Otherwise he or she cannot have a risk factor.
                If participant.DietIntakes.MostRecent.IsEatingNonFoodItems Then
                    Dim highRisk As Boolean = False
                    If participant.Member.WicStatusCode = "I" Or participant.Member.WicStatusCode = "C" Then
                        highRisk = True
                    End If
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode421, participant)

                    AddRiskFactor(RiskFactorCode421, highRiskReferenceFlag, participant)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Homelessness comes from the household panel. The high-risk flag passed on is the reference
    ''' setting.
    ''' </summary>
    Private Sub CheckForHomeless(ByVal participant As Participant)

        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode801, participant) Then

            'Check whether household info is available
            If HouseholdAvailable(participant) Then

                'Participant must answer whether household is is homeless or not to have this risk factor assigned.
                'Otherwise he/she cannot have a risk factor.
                If participant.Household.IsHomeless Then
                    'Check the reference high risk flag for this risk factor
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode801, participant)

                    Dim highRiskOverride As Boolean = False
                    If participant.Member.WicStatusCode = "I" Or participant.Member.WicStatusCode = "C" Then
                        highRiskOverride = True
                    End If

                    AddRiskFactor(RiskFactorCode801, highRiskReferenceFlag, participant)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Migrancy comes from the household panel. High risk follows the reference setting only.
    ''' </summary>
    Private Sub CheckForMigrant(ByVal participant As Participant)

        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode802, participant) Then

            'Check whether household info is available
            If HouseholdAvailable(participant) Then

                'Participant must answer whether household is migrant or not to have this risk factor assigned.
                'Otherwise he/she cannot have a risk factor.
                If participant.Household.IsMigrant Then
                    'Check the reference high risk flag for this risk factor
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode802, participant)

                    AddRiskFactor(RiskFactorCode802, highRiskReferenceFlag, participant)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Only a SmokingEnvironmentCode of exactly "1" assigns. Any other code, or empty text, does
    ''' not.
    ''' </summary>
    Private Sub CheckForSmoking(ByVal participant As Participant)

        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode904, participant) Then

            'Check whether household info is available
            If HouseholdAvailable(participant) Then

                'Participant must answer whether household has a smoking individual to have this risk factor assigned.
                'Otherwise he or she cannot have a risk factor.
                If participant.Household.SmokingEnvironmentCode = "1" Then
                    'Check the reference high risk flag for this risk factor
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode904, participant)

                    AddRiskFactor(RiskFactorCode904, highRiskReferenceFlag, participant)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' The source panel depends on status: the child panel for infants and children, the postpartum
    ''' panel for breastfeeding and non-breastfeeding, and the pregnancy panel for pregnant
    ''' participants. Any other status gets nothing.
    ''' </summary>
    Private Sub CheckForHypertension(ByVal participant As Participant)

        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode345, participant) Then

            'Check whether participant's WIC status is Infant or Child or not
            If participant.Member.WicStatusCode = Enums.WicStatusCode.Infant Or participant.Member.WicStatusCode = Enums.WicStatusCode.Child Then
                'Check whether child related info on child sub panel is available
                If ChildAvailable(participant) Then

                    If participant.Child.Hypertension Then
                        'Check the reference high risk flag for this risk factor
                        Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode345, participant)

                        AddRiskFactor(RiskFactorCode345, highRiskReferenceFlag, participant)
                    End If

                End If

                'Participant wIC status is nonbreast feeding or breastfeeding then it is postpartum,check postpartum sub panel 
                'for hypertension. 
            ElseIf participant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding Or participant.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then

                'Check whether the postpartum info is available or not
                If PostpartumInfoAvailable(participant) Then
                    If participant.Postpartum.Hypertension Then
                        'Check the reference high risk flag for this risk factor
                        Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode345, participant)

                        AddRiskFactor(RiskFactorCode345, highRiskReferenceFlag, participant)
                    End If

                End If

                'Else participant is pregnant and has acccess to care info available then 
                'Put in Risk factor for pregnant Hypertension 
            ElseIf participant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then

                If PregnancyAvailable(participant) Then

                    If participant.Pregnancy.Hypertension Then
                        'Check the reference high risk flag for this risk factor
                        Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode345, participant)

                        AddRiskFactor(RiskFactorCode345, highRiskReferenceFlag, participant)

                    End If

                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' Check participant is infant or child then check health info diabetes mellitus in child sub panel and check whether system assigned and assign risk factor.
    ''' If the participant is on non breastfeeding or breast feeding WIC status check whether diabetes mellitus exists on postpartum subpanel.
    ''' Else if it is pregnant, chk pregnancy related info for diabetes on Pregnancy subpanel.
    ''' If not found there, check history of diabetes mellitus in Woman info.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks></remarks>
    Private Sub CheckForDiabetesMellitus(ByVal participant As Participant)

        ' processed makes the woman's history a fallback, so AddRiskFactor is called at most once
        ' per run. Infants and children never fall back to it.
        Dim processed As Boolean = False
        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode343, participant) Then

            'Check whether participant WIC status is Infant or Child or not
            If participant.Member.WicStatusCode = Enums.WicStatusCode.Infant Or participant.Member.WicStatusCode = Enums.WicStatusCode.Child Then

                'Check whether child related info on child sub panel is available
                If ChildAvailable(participant) Then

                    If participant.Child.DiabetesMellitus Then

                        'Check the reference high risk flag for this risk factor
                        Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode343, participant)

                        AddRiskFactor(RiskFactorCode343, highRiskReferenceFlag, participant)
                        processed = True

                    End If

                End If

                'Postpartum participants have to check both postpartum and woman info
            ElseIf participant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding Or participant.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then

                'Check whether postpartum info is available on postpartum subpanel
                If PostpartumInfoAvailable(participant) Then

                    If participant.Postpartum.DiabetesMellitus Then
                        'Check the reference high risk flag for this risk factor
                        Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode343, participant)

                        AddRiskFactor(RiskFactorCode343, highRiskReferenceFlag, participant)
                        processed = True
                    End If

                End If

                ' Reached whether or not the postpartum panel exists, so a postpartum woman with
                ' no postpartum info can still get the factor from her history.
                If processed = False Then
                    'Check whether woman info is available
                    If WomanInfoAvailable(participant) Then

                        If participant.Woman.HasHistoryDiabetesMellitus Then

                            'Check the reference high risk flag for this risk factor
                            Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode343, participant)

                            AddRiskFactor(RiskFactorCode343, highRiskReferenceFlag, participant)
                            processed = True
                        End If

                    End If

                End If

            ElseIf participant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then


                ' Put in RSK FACTOR FOR Pregnant diabetes mellitus
                'Check whether pregnancy related info is available
                If PregnancyAvailable(participant) Then

                    If participant.Pregnancy.DiabetesMellitus Then
                        'Check the reference high risk flag for this risk factor
                        Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode343, participant)

                        AddRiskFactor(RiskFactorCode343, highRiskReferenceFlag, participant)
                        processed = True
                    End If

                End If

                ' Same fallback for pregnant participants, reached whether or not the pregnancy
                ' panel exists.
                If processed = False Then
                    'Check whether woman info is available
                    If WomanInfoAvailable(participant) Then

                        If participant.Woman.HasHistoryDiabetesMellitus Then
                            'Check the reference high risk flag for this risk factor
                            Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode343, participant)

                            AddRiskFactor(RiskFactorCode343, highRiskReferenceFlag, participant)
                            processed = True
                        End If

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Checks if GestationalDiabetes was set from pregnancy page.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks>
    ''' Excerpt from 10/2011 customer meeting:
    ''' Now that the history field is on the Postpartum Cert, we have to deal with the scenario of Maternal Smoking. 
    ''' The current Woman piece will be removed so the history format will appear the same for each cert type. 
    ''' If they select yes, then we will add the risk factor for each cert for that pregnancy. 
    ''' Therefore if the mom CPAs, delivers, and then CPAs BF, she will have the risk factor for all 3. 
    ''' If she did not have the risk factor year 1, but had it starting year 2, she will have it for years 2, 
    ''' until she has her baby, at which point it will be added again for all new certs until she ends her current pregnancy.
    ''' </remarks>
    Private Sub CheckForGestationalDiabetes(ByVal participant As Participant)

        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode302, participant) Then

            'Check whether pregnancy info is available
            If PregnancyAvailable(participant) Then
                'Check whether gestational diabetes is checked
                If participant.Pregnancy.GestationalDiabetes Then
                    'Check the reference high risk flag for this risk factor
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode302, participant)

                    ' Reads the pregnancy panel whenever it is available, whatever the WIC status.
                    AddRiskFactor(RiskFactorCode302, highRiskReferenceFlag, participant)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Checks Woman info panel for a risk of history of gestational diabetes, participant in the current 
    ''' cert or in previous certs.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks>
    ''' Here's the logic We are going to check the following in this order.
    '''   * The Woman.HasHistoryGestationalDiabetes value for the current cert
    '''   * The risk factor 303 from a previous cert,
    '''   * The risk factor 302 "Family or personal history of diabetes mellitus" from a previous cert
    '''   * The gestational diabetes column from a previous cert
    '''   
    ''' If the value is found on the woman page of the participant, the risk factor is always added.
    ''' Otherwise, if any of the previous cert checks succeeds, the risk factor is added and the
    ''' history of GD on the woman page is set accordingly. This applies to all statuses (pregnant, NBF, BF).
    ''' </remarks>
    Private Sub CheckForHistoryOfGestationalDiabetes(ByVal participant As Participant)

        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode303, participant) Then

            'Check whether woman info is available
            If WomanInfoAvailable(participant) Then
                'CASE 1 Setting of the risk factor
                'Check whether History of GD has recently been checked on the woman page
                If participant.Woman.HasHistoryGestationalDiabetes Then
                    'Check the reference high risk flag for this risk factor
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode303, participant)

                    AddRiskFactor(RiskFactorCode303, highRiskReferenceFlag, participant)

                    'CASE 2 Setting of the risk factor from previous certifications

                    'Check if risk factor 'History of Gestational Diabetes' was set in a previous certification
                ElseIf IsRiskFactorFromPreviousCert(participant.Member.StateWicId, RiskFactorCode303) Then
                    ' The previous-certification lookups run only when the woman page flag is
                    ' false. They run in the order shown, and the first match wins.
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode303, participant)

                    ' Writing the flag back means a later check of this participant object takes
                    ' the first branch, without the previous-certification lookups.
                    AddRiskFactor(RiskFactorCode303, highRiskReferenceFlag, participant)

                    'Set history of GD on woman page in accordance with the risk factor 303
                    participant.Woman.HasHistoryGestationalDiabetes = True

                ElseIf IsRiskFactorFromPreviousCert(participant.Member.StateWicId, RiskFactorCode302) Then
                    'If RF "Family or personal history of diabetes mellitus" was set
                    'in any previous cert, the risk factor 303 needs to be set.
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode303, participant)

                    ' A previous risk factor 302 also assigns 303 here.
                    AddRiskFactor(RiskFactorCode303, highRiskReferenceFlag, participant)

                    'Set history of GD on woman page in accordance with the risk factor 303
                    participant.Woman.HasHistoryGestationalDiabetes = True

                ElseIf IsGestationalDiabetesColumnSetFromPreviousCert(participant.Member.StateWicId) Then
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode303, participant)

                    AddRiskFactor(RiskFactorCode303, highRiskReferenceFlag, participant)

                    'Set history of GD on woman page in accordance with the risk factor 303
                    participant.Woman.HasHistoryGestationalDiabetes = True

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' History of preeclampsia is read from the woman page of the current certification only, with
    ''' no previous-certification lookup.
    ''' </summary>
    Private Sub CheckForHistoryOfPreeclampsia(ByVal participant As Participant)

        'Check if this risk factor can be assigned
        If RiskFactorCanBeSystemAssigned(RiskFactorCode304, participant) Then

            'Check whether woman info is available
            If WomanInfoAvailable(participant) Then

                'Check whether History of Preeclampsia is checked
                If participant.Woman.HasHistoryPreeclampsia Then
                    'Check the reference high risk flag for this risk factor
                    Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode304, participant)

                    AddRiskFactor(RiskFactorCode304, highRiskReferenceFlag, participant)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Checks for percentile reading
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <remarks></remarks>
    Private Sub CheckForUnderWeightInfant(ByVal participant As Participant)
        Dim ageInMonths As Double
        Dim highRisk As Boolean
        'Only run if the participant is a child or infant (0-60 months)
        If IsMemberAvailable(participant) AndAlso _
        RiskFactorCanBeSystemAssigned(RiskFactorCode103, participant) AndAlso _
        AnthropContactAvailable(participant, 60) Then


            Dim tmp As Double = 0
            Dim tmpHighRisk As Double = 0
            'Check the reference high risk flag for this risk factor
            Dim highRiskReferenceFlag As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode103, participant)

            ' The "S" rows are loaded once, before the chart branch, and are shared by both
            ' branches.
            Dim rfThresholds = GetRiskFactorThresholds(RiskFactorCode103, participant, "S")
            Dim createDate As DateTime


            'Check the created date for the data base version. 
            'This date will show when the wtlthForHeight calculations algorithm is changed. 
            'This is the date when the percentile end date is specified for the live births happened before database version implementation date (Mantis 11007)
            'This create date depends on what versions of database installed in the state’s database
            'Perform the Risk Factor Evaluatnion based on this database version date shown as the create date.
            Dim masterDs As New Data.DataSet
            Dim masterSysMgr As New Utilities.SystemManager

            ' Far-future default: when no version row is found, no measurement date can reach it,
            ' and the CDC branch is always taken.
            createDate = New DateTime(9999, TwelveMonths, 31)

            ' The create date of this database version row marks when WHO weight-for-length charts
            ' start to apply. Measurements taken before it stay on CDC charts.
            masterDs = masterSysMgr.GetDatabaseVersionTable("2.16.00")
            If masterDs.Tables(0).Rows.Count > 0 Then
                createDate = masterDs.Tables(0).Rows(0)("CreateDttm")
            End If


            Dim recentAnthroCon As AnthropContact
            ' The most recent contact drives both the age and the measurements. Age is taken in
            ' months at that contact's measurement date, not today.
            recentAnthroCon = participant.AnthropContacts.GetRecentAnthropcontact
            ageInMonths = Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, recentAnthroCon.MeasurementDate)

            'Check if a given measurement date is greater or equal to the start date for chart calculation.
            Dim pctValue As Double
            ' WHO charts are used only when both conditions hold. A standing measurement on or
            ' after the create date still goes through the CDC branch.
            If recentAnthroCon.MeasurementDate >= createDate.Date AndAlso recentAnthroCon.WasRecumbent Then
                Dim who As New Charting.WhoStatisticsCalculator
                ' Each eighth of an inch adds 0.125 in and each ounce adds 0.0625 lb before metric
                ' conversion. So 24 in 3/8 is 24.375 in, and 15 lb 8 oz is 15.5 lb.
                Dim heightCm As Double = Charting.WhoStatisticsCalculator.InchesToCm(recentAnthroCon.LengthInches + (recentAnthroCon.LengthEighths * 0.125))
                Dim weightKg As Double = Charting.WhoStatisticsCalculator.LbsToKg(recentAnthroCon.WeightPounds + recentAnthroCon.WeightOunces * 0.0625)
                Dim whoStats As Charting.WhoStatisticsCalculator.AnthropStatistics

                'Get the who statistics from the who chart calculator and pick the anthro
                'statitsics from it.
                whoStats = who.GetStatistics(ageInMonths, GetGenderType(participant), heightCm, weightKg).AnthropStatistics

                'Mantis 13412 Under weight threshold value should be retrieved from xml
                If rfThresholds IsNot Nothing AndAlso rfThresholds.Count > 1 AndAlso rfThresholds(1).WHOFieldValue <> "" Then
                    tmp = CDbl(rfThresholds(1).WHOFieldValue)
                Else
                    tmp = 5
                End If

                ' From here on rfThresholds holds the "H" rows. The high-risk cut-off is the WHO
                ' value of the first row, and an empty value falls back to 2.3.
                rfThresholds = GetRiskFactorThresholds(RiskFactorCode103, participant, "H")
                If rfThresholds IsNot Nothing AndAlso rfThresholds.Count > 0 AndAlso rfThresholds(0).WHOFieldValue <> "" Then
                    tmpHighRisk = CDbl(rfThresholds(0).WHOFieldValue)
                Else
                    tmpHighRisk = 2.3
                End If

                ' Rounding happens before the comparisons, so a raw 5.004 becomes 5.0 and counts
                ' as within a cut-off of 5.
                pctValue = Math.Round(whoStats.WeightForHeightPercent, 2)
            Else
                ' In this branch rfThresholds still holds the "S" rows, because it is switched to
                ' the "H" rows only inside the WHO branch.
                Dim cdc As New Charting.CdcStatisticsCalculator
                Dim heightCm As Double = Charting.CdcStatisticsCalculator.InchesToCm(recentAnthroCon.LengthInches + (recentAnthroCon.LengthEighths * 0.125), False)
                Dim weightKg As Double = Charting.CdcStatisticsCalculator.LbsToKg(recentAnthroCon.WeightPounds + recentAnthroCon.WeightOunces * 0.0625, False)
                Dim cdcStats As Charting.CdcStatisticsCalculator.AnthropStatistics

                'Get the cdc statistics from the cdc chart calculator and pick the anthro
                'statitsics from it.

                ' Checked for the recumebent length measure for the child is less than 36 months.
                ' Mantis-11462: Okay to pass recumbent flag in this instance.  This call is limited
                ' to children aged 0-3 years.
                cdcStats = cdc.GetStatistics(ageInMonths, GetGenderType(participant), heightCm, weightKg, GetMeasurementPosition(participant)).AnthropStatistics


                'Mantis 13412 Under weight threshold value should be retrieved from xml
                If rfThresholds IsNot Nothing AndAlso rfThresholds.Count > 1 AndAlso rfThresholds(1).FieldValue <> "" Then
                    tmp = CDbl(rfThresholds(1).FieldValue)
                Else
                    tmp = 10
                End If

                rfThresholds = GetRiskFactorThresholds(RiskFactorCode103, participant, "H")
                If rfThresholds IsNot Nothing AndAlso rfThresholds.Count > 0 AndAlso rfThresholds(0).FieldValue <> "" Then
                    tmpHighRisk = CDbl(rfThresholds(0).FieldValue)
                Else
                    tmpHighRisk = 5
                End If

                pctValue = Math.Round(cdcStats.WeightForHeightPercent, 2)
            End If

            ' Negative percent values never assign, and both ends of the range are inclusive. With
            ' the WHO defaults, 4.0 assigns without high risk and 2.0 assigns as high risk when
            ' the reference allows it. With the CDC defaults the cut-offs are 10 and 5.
            If pctValue >= 0 And pctValue <= tmp Then
                'Mantis 13247
                If pctValue <= tmpHighRisk AndAlso highRiskReferenceFlag <> False Then
                    highRisk = True
                Else
                    highRisk = False
                End If
                AddRiskFactor(RiskFactorCode103, highRisk, participant)
            End If

        End If

    End Sub


#If False Then ' Left out of the build: overrides a save hook (OnSaveFinished) that no base class of ParticipantManager has,
' and the RAG-level update it calls (UpdateRagLevel) stands nowhere in the code, the database or the services.
    ''' <summary>
    ''' Recomputes the RAG level for the saved member, then returns whatever the base handler
    ''' returns.
    ''' </summary>
    Protected Overrides Function OnSaveFinished(ByVal baseParticipant As Participant, ByVal newParticipant As Participant, ByVal context As System.Data.SqlClient.SqlTransaction) As Boolean
        UpdateRagLevel(newParticipant.Member.StateWicId)
        Return MyBase.OnSaveFinished(baseParticipant, newParticipant, context)
    End Function
#End If


End Class
