' Decides whether a participant gets risk factor 133 (high maternal weight gain), 201 (anemia),
' 211 (lead) or 311 (preterm delivery), reading certification, pregnancy, postpartum,
' anthropometric and bloodwork data from the Participant passed in. The numeric checks work in two
' stages. A finding is compared with a first threshold to decide whether the factor applies, then
' with a second one to decide whether it is added as high risk. Thresholds come from
' GetRiskFactorThresholds, with set "S" feeding the first comparison and set "H" the second, and
' hard-coded fallbacks when a set is empty or blank; the anemia check takes its first cutoff from
' GetAnemiaCutoff instead. The high-risk flag is raised only when IsRiskFactorReferenceHighRisk
' also agrees, except in the gestational-gain check, which always passes False. Every result is
' handed to AddRiskFactor, and the methods keep no fields of their own.
Imports WicParticipant = WIC.Participant
Imports WicLocalCache = WIC.LocalCache
Imports WicCommon = WIC.Common
Imports WicCharting = WIC.Charting
Imports WicUtil = WIC.Utilities
Imports BpdsBo = DRALENIA.BPDS
Imports BpdsDa = DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports System.ServiceModel

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Private Member Variables"



#End Region


#Region "Private and Protected Methods"


#Region "Risk Factors"

#Region "High Maternal Weight Gain"


    ''' <summary>
    ''' Assigns 133 when the weight measured at any contact in the certification period rises faster
    ''' than the prenatal weight-gain table allows for that gestational week. When business rule
    ''' UseTwoMostRecentMesurementsRF133P is on, it also assigns 133 when the rate between two
    ''' contacts at least a week apart reaches the per-week figure for the participant's BMI band.
    ''' </summary>
    Private Sub CheckForHighMaternalWeightGain(ByVal participant As Participant)

        Try


            ' An open-ended certification carries Date.MinValue as its end; tomorrow is used
            ' instead so that contacts dated today still fall inside the range.
            Dim endDate As Date = participant.Certification.EndDate

            If endDate = System.DateTime.MinValue Then
                endDate = System.DateTime.Today.AddDays(1)
            End If

            Dim certAnthropcontacts As New AnthropContacts

            ' Only contacts inside the certification window are tested below; if there are none,
            ' the Count > 0 term of the guard skips the whole check.
            certAnthropcontacts = participant.AnthropContacts.GetAnthropContactsInDateRange(participant.Certification.StartDate, endDate)

            Dim heightInInches As Single = 0

            ' Height comes from the most recent contact when the pre-pregnancy height is hidden,
            ' otherwise from the pregnancy record; if neither yields a value it stays 0 and the
            ' guard below rejects the participant.
            If WebReferenceData.BusinessRules.GetBusinessRuleBoolean("Hide_Prepregnancy_Height") = True Then 'Use Anthropcontact height
                Dim contact As AnthropContact = participant.AnthropContacts.GetRecentAnthropcontact()

                If contact IsNot Nothing Then
                    ' Length is stored as whole inches plus eighths, so 64 inches and 4 eighths
                    ' gives 64.5.
                    heightInInches = CSng(contact.LengthInches + contact.LengthEighths / 8)
                End If
            Else
                If IsNumeric(participant.Pregnancy.PrePregnancyHeight) Then
                    heightInInches = CSng(participant.Pregnancy.PrePregnancyHeight)
                End If
            End If

            ' And and AndAlso share one precedence level and bind left to right, so CDbl on the
            ' weight runs only after the earlier terms are true and the weight text is non-empty;
            ' non-numeric weight text still throws there.
            If _
                Not participant.Pregnancy.IsExpectingMultipleBirths And IsDate(participant.Pregnancy.LmpStartDate) _
                And heightInInches > 0 And participant.Pregnancy.PrePregnancyWeight <> "" _
                AndAlso CDbl(participant.Pregnancy.PrePregnancyWeight) > 0 _
                And certAnthropcontacts.Count > 0 _
                And RiskFactorCanBeSystemAssigned("133", participant) Then
                Dim cdc As New WicCharting.CdcStatisticsCalculator
                ' BMI is taken at the LMP date from pre-pregnancy height and weight, converted to
                ' centimetres and kilograms, with age in months at that date.
                Dim ageEnrollMonths As Double = WicCommon.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, participant.Pregnancy.LmpStartDate)
                Dim ageEnrollInches As Double = WicCharting.CdcStatisticsCalculator.InchesToCm(heightInInches, False)
                Dim ageEnrollKg As Double = WicCharting.CdcStatisticsCalculator.LbsToKg(CDbl(participant.Pregnancy.PrePregnancyWeight), False)
                Dim bmi As Double = cdc.GetBmiStatistics(ageEnrollMonths, GetGenderType(participant), ageEnrollInches, ageEnrollKg).Bmi
                If bmi > 0 Then

                    ' Each threshold set is read by position, one entry per BMI band in the order
                    ' of the Select below; the S value becomes bmiAdjusted and the H value becomes
                    ' bmiCancelComment.
                    Dim pregnancyRiskFactorThresholds As RiskFactorThresholds = GetRiskFactorThresholds(CInt(RiskFactorCode133), participant, "S")
                    Dim pregnancyRiskFactorThresholdsCancel As RiskFactorThresholds = GetRiskFactorThresholds(CInt(RiskFactorCode133), participant, "H")
                    Dim bmiAdjusted As Double = 0
                    Dim bmiCancelComment As Double = 0
                    Dim bmiCategory As Int16 = 0

                    ' The bands are below 18.5, 18.5 up to 25, 25 up to 30, and 30 or more, and
                    ' they use category numbers 2, 1, 3 and 4. That number also picks the rows of
                    ' the weight-gain table. For example, a BMI of 27 gives category 3 and list
                    ' position 2, and when both sets are empty it falls back to 0.7 for both
                    ' values.
                    Select Case bmi
                        Case Is < 18.5
                            bmiCategory = 2
                            ' A missing set, one too short for this band, or a blank entry falls
                            ' back to the literal default; any other non-numeric entry throws in
                            ' CDbl.
                            If pregnancyRiskFactorThresholds IsNot Nothing AndAlso pregnancyRiskFactorThresholds.Count > 0 AndAlso pregnancyRiskFactorThresholds.Item(0).FieldValue <> "" Then
                                bmiAdjusted = CDbl(pregnancyRiskFactorThresholds.Item(0).FieldValue)
                            Else
                                bmiAdjusted = 1.3
                            End If
                            If pregnancyRiskFactorThresholdsCancel IsNot Nothing AndAlso pregnancyRiskFactorThresholdsCancel.Count > 0 AndAlso pregnancyRiskFactorThresholdsCancel.Item(0).FieldValue <> "" Then
                                bmiCancelComment = CDbl(pregnancyRiskFactorThresholdsCancel.Item(0).FieldValue)
                            Else
                                bmiCancelComment = 1.3
                            End If
                        Case Is < 25
                            bmiCategory = 1
                            If pregnancyRiskFactorThresholds IsNot Nothing AndAlso pregnancyRiskFactorThresholds.Count > 1 AndAlso pregnancyRiskFactorThresholds.Item(1).FieldValue <> "" Then
                                bmiAdjusted = CDbl(pregnancyRiskFactorThresholds.Item(1).FieldValue)
                            Else
                                bmiAdjusted = 1
                            End If
                            If pregnancyRiskFactorThresholdsCancel IsNot Nothing AndAlso pregnancyRiskFactorThresholdsCancel.Count > 1 AndAlso pregnancyRiskFactorThresholdsCancel.Item(1).FieldValue <> "" Then
                                bmiCancelComment = CDbl(pregnancyRiskFactorThresholdsCancel.Item(1).FieldValue)
                            Else
                                bmiCancelComment = 1
                            End If
                        Case Is < 30
                            bmiCategory = 3
                            If pregnancyRiskFactorThresholds IsNot Nothing AndAlso pregnancyRiskFactorThresholds.Count > 2 AndAlso pregnancyRiskFactorThresholds.Item(2).FieldValue <> "" Then
                                bmiAdjusted = CDbl(pregnancyRiskFactorThresholds.Item(2).FieldValue)
                            Else
                                bmiAdjusted = 0.7
                            End If
                            If pregnancyRiskFactorThresholdsCancel IsNot Nothing AndAlso pregnancyRiskFactorThresholdsCancel.Count > 2 AndAlso pregnancyRiskFactorThresholdsCancel.Item(2).FieldValue <> "" Then
                                bmiCancelComment = CDbl(pregnancyRiskFactorThresholdsCancel.Item(2).FieldValue)
                            Else
                                bmiCancelComment = 0.7
                            End If
                        Case Else
                            bmiCategory = 4
                            If pregnancyRiskFactorThresholds IsNot Nothing AndAlso pregnancyRiskFactorThresholds.Count > 3 AndAlso pregnancyRiskFactorThresholds.Item(3).FieldValue <> "" Then
                                bmiAdjusted = CDbl(pregnancyRiskFactorThresholds.Item(3).FieldValue)
                            Else
                                bmiAdjusted = 0.6
                            End If
                            If pregnancyRiskFactorThresholdsCancel IsNot Nothing AndAlso pregnancyRiskFactorThresholdsCancel.Count > 3 AndAlso pregnancyRiskFactorThresholdsCancel.Item(3).FieldValue <> "" Then
                                bmiCancelComment = CDbl(pregnancyRiskFactorThresholdsCancel.Item(3).FieldValue)
                            Else
                                bmiCancelComment = 0.6
                            End If
                    End Select

                    ' riskFactorFound and addRfHighRisk gather results over every contact in the
                    ' loop below, so one qualifying contact is enough.
                    Dim isHighRisk As Boolean = IsRiskFactorReferenceHighRisk("133", participant)
                    Dim riskFactorFound As Boolean = False
                    Dim addRfHighRisk As Boolean = False
                    Dim localCacheData As New WicLocalCache.LocalReferenceData
                    Dim prenatalWeightGains As New WicCharting.PrenatalWeightGainList
                    Dim businessObjectFilters As New DRALENIA.BPDS.DataAccess.Filters
                    Dim fieldMappings As DRALENIA.BPDS.DataAccess.FieldMappings = WicCharting.Mapping.PrenatalWeightGainMapping.GetMappings
                    Dim gestationalWeightGainCancelComment As Double

                    ' Sorting by Type and then WeeksGestation leaves the filtered rows in
                    ' ascending week order, which the segment search in the loop depends on.
                    fieldMappings.OrderBy.Add("Type", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    fieldMappings.OrderBy.Add("WeeksGestation", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                    businessObjectFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Type", DRALENIA.BPDS.DataAccess.OperatorType.IsEqualTo, bmiCategory), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    ' Loads only the weight-gain rows whose Type equals this participant's BMI
                    ' category.
                    localCacheData.GetData(WicLocalCache.LocalReferenceData.TableEnum.PrenatalWeightGainList, fieldMappings, prenatalWeightGains, businessObjectFilters, False)
                    Dim firstWeightFromCert As New AnthropContact
                    Dim useCertWeight As Boolean = False
                    Dim orderedContacts As New AnthropContacts
                    ' With the rule off, the second rate test below never runs, and only the table
                    ' comparison decides the result.
                    If WebReferenceData.BusinessRules.GetBusinessRuleBoolean("UseTwoMostRecentMesurementsRF133P") = False Then
                        ' Use Pre-Pregnancy Weight.
                        With firstWeightFromCert
                            .MeasurementDate = participant.Pregnancy.LmpStartDate
                            .WeightPounds = CInt(participant.Pregnancy.PrePregnancyWeight)
                            .WeightOunces = 0
                        End With
                        useCertWeight = True
                    Else
                        ' A separate list is sorted newest first so that, for each contact, the
                        ' search below finds the latest qualifying earlier contact, while
                        ' certAnthropcontacts is then walked oldest first.
                        orderedContacts = certAnthropcontacts.Copy

                        ' Sort the contacts by date, most recent first.
                        orderedContacts.Sort("MeasurementDate", BpdsDa.SortDirection.Descending)

                    End If
                    certAnthropcontacts.Sort("MeasurementDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                    For Each availableAnthropContact As AnthropContact In certAnthropcontacts

                        Dim currentWeightInPounds As Double = availableAnthropContact.WeightPounds + availableAnthropContact.WeightOunces / OnePoundInOunces
                        ' Gain is the weight at the contact minus pre-pregnancy weight, both in
                        ' pounds. The weeks figure that follows divides days by 7 with /, and
                        ' assigning the result to Int32 rounds it: 100 days gives 14 weeks, 102
                        ' days gives 15.
                        Dim gestationalWeightGain As Double = availableAnthropContact.WeightPounds + availableAnthropContact.WeightOunces / OnePoundInOunces - CDbl(participant.Pregnancy.PrePregnancyWeight)

                        ' Get the # of weeks gestation at the time of the contact.
                        Dim weeksPregnant As Int32 = DateDiff(DateInterval.Day, participant.Pregnancy.LmpStartDate, availableAnthropContact.MeasurementDate) / 7
                        Dim wksDiff As Integer = 0
                        Dim gestationalWeightGainAdjusted As Double = 0
                        ' Each pass looks at the pair of consecutive rows counter - 1 and counter.
                        ' With fewer than two rows the loop never runs, and a week outside the
                        ' table matches no pair.
                        For counter As Int16 = 1 To prenatalWeightGains.Count - 1 'First row of table shouldn't be counted

                            ' Determine if the # of weeks gestation falls within the slope range.
                            If weeksPregnant > prenatalWeightGains.Item(counter - 1).WeeksGestation And weeksPregnant <= prenatalWeightGains.Item(counter).WeeksGestation Then

                                ' Determine the slope of the line and store it.
                                Dim highWeeklyGainMax As Double = (prenatalWeightGains.Item(counter).High - prenatalWeightGains.Item(counter - 1).High) / (prenatalWeightGains.Item(counter).WeeksGestation - prenatalWeightGains.Item(counter - 1).WeeksGestation)

                                ' Because weeksPregnant is strictly above the lower row's week,
                                ' wksDiff is at least 1 and the divisions below never divide by
                                ' zero.
                                wksDiff = weeksPregnant - prenatalWeightGains.Item(counter - 1).WeeksGestation

                                ' The gain above the lower row's High value is spread over the
                                ' weeks since that row and compared with the table's slope. Take
                                ' rows at weeks 12 and 16 with High 4 and 8, so the slope is 1 per
                                ' week. At 14 weeks a gain of 8 gives (8 - 4) / 2 = 2, above 1.
                                gestationalWeightGainCancelComment = (gestationalWeightGain - prenatalWeightGains.Item(counter - 1).High) / (wksDiff)


                                ' Calculates the gestational weight gain that the woman has to reach in order to exceed the weekly cut-off.  This is adjusted for the OverrideOn.  
                                ' For example, the cutoff is 2.5lbs/week, the nutritionist (for whatever reason) can set the OverrideOn to 3lbs/week.  So this formula calculates what 
                                ' the woman would have had to gain in order to exceed the OverrideOn.  
                                gestationalWeightGainAdjusted = (gestationalWeightGain - bmiCancelComment - prenatalWeightGains.Item(counter - 1).High) / (wksDiff)

                                ' Determine if the weight gain rate is greater than the high weight gain rate (rate per week) for that gestational week.  
                                ' If so, this woman gained too much weight too quickly and should be classified HRP.
                                If gestationalWeightGainCancelComment > highWeeklyGainMax Then
                                    riskFactorFound = True
                                    ' With bmiCancelComment 1.3, the example above gives (8 - 1.3
                                    ' - 4) / 2 = 1.35, still above the slope of 1, so the factor
                                    ' is marked high risk when the reference is high risk.
                                    If isHighRisk And gestationalWeightGainAdjusted > highWeeklyGainMax Then
                                        addRfHighRisk = True 'If the suggested threshold is higher than the max for the week the woman becomes a high risk
                                    End If
                                End If
                            End If
                        Next
                        ' The second test compares the rate between this contact and an earlier
                        ' one, and runs only past InfantChildLowerLimit6Month weeks and with the
                        ' two-measurement rule on.
                        If weeksPregnant > InfantChildLowerLimit6Month And WebReferenceData.BusinessRules.GetBusinessRuleBoolean("UseTwoMostRecentMesurementsRF133P") = True Then
                            useCertWeight = False
                            ' firstWeightFromCert is reused as the loop variable, so after Exit
                            ' For it holds the newest contact that qualifies; if none qualifies,
                            ' useCertWeight stays False and the rate test is skipped.
                            For Each firstWeightFromCert In orderedContacts 'Sorted in COPY above
                                ' The earlier contact must be inside the certification, more than
                                ' 91 days after LMP, and at least 7 days before the contact being
                                ' tested.
                                If firstWeightFromCert.MeasurementDate >= participant.Certification.StartDate And _
                                   firstWeightFromCert.MeasurementDate > participant.Pregnancy.LmpStartDate.AddDays(91) And firstWeightFromCert.MeasurementDate <= availableAnthropContact.MeasurementDate.AddDays(-7) Then 'Use the last contact on or before -1 week from available.
                                    useCertWeight = True
                                    Exit For
                                End If
                            Next

                            If useCertWeight Then
                                ' Weeks here are a fractional Double, and the 7-day gap required
                                ' above keeps the divisor at least 1.
                                Dim numberOfWeeks = DateDiff(DateInterval.Day, firstWeightFromCert.MeasurementDate, availableAnthropContact.MeasurementDate) / 7
                                Dim enrollmentWeight = firstWeightFromCert.WeightPounds + firstWeightFromCert.WeightOunces / OnePoundInOunces
                                ' Rate in pounds per week between the two contacts: gaining 10
                                ' pounds over 28 days gives 2.5, which reaches the 0.7 of the
                                ' BMI-27 example and sets the factor.
                                Dim WaiversWeight = (currentWeightInPounds - enrollmentWeight) / (numberOfWeeks)
                                ' These comparisons use >= against the S and H values, while the
                                ' table test above uses a strict >.
                                If WaiversWeight >= bmiAdjusted Then

                                    riskFactorFound = True
                                    If isHighRisk And WaiversWeight >= bmiCancelComment Then
                                        addRfHighRisk = True 'If the suggested threshold is higher than the max for the week the woman becomes a high risk
                                    End If

                                End If
                            End If
                        End If
                    Next

                    If riskFactorFound Then
                        AddRiskFactor("133", addRfHighRisk, participant, "")

                    End If
                End If
            End If

        Catch ex As Exception
            ' Rethrows the same exception with its original stack, so callers see the failure
            ' unchanged.
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Assigns 133, never as high risk, when the most recent contact shows an average gain per
    ''' completed week of pregnancy above a fixed cutoff, working in ounces.
    ''' </summary>
    Private Sub CheckForHighGestationalWeightGain(ByVal participant As Participant)

        ' IsExpectingMultipleBirths is read only after both availability checks pass, because
        ' AndAlso short-circuits the And group on its left.
        If AnthropContactAvailable(participant, 60) And PregnancyAvailable(participant) _
            AndAlso Not participant.Pregnancy.IsExpectingMultipleBirths Then
            Dim hasRiskFactor As Boolean = False
            Dim weeksPregnantAtRecentContact As Integer
            If participant.Pregnancy.LmpStartDate <> Date.MinValue Then
                ' Val turns empty or non-numeric pre-pregnancy weight text into 0, so the whole
                ' current weight then counts as the gain.
                Dim weightGainOnDate1 As Double = (participant.AnthropContacts.GetRecentAnthropcontact.WeightPounds * OnePoundInOunces) + participant.AnthropContacts.GetRecentAnthropcontact.WeightOunces - Val(participant.Pregnancy.PrePregnancyWeight) * OnePoundInOunces
                If participant.Pregnancy.LmpStartDate <> Date.MinValue Then
                    ' The \ operator truncates to completed weeks, so 20 days gives 2, unlike the
                    ' rounding / used in the other checks.
                    weeksPregnantAtRecentContact = DateDiff(DateInterval.Day, participant.Pregnancy.LmpStartDate, participant.AnthropContacts.GetRecentAnthropcontact.MeasurementDate) \ 7
                End If
                ' The gain is in ounces and the divisor is in completed weeks, so the cutoff is
                ' 32 * 42 = 1344 per week. A contact less than one week after LMP gives 0
                ' weeks and is not tested.
                If weeksPregnantAtRecentContact > 0 AndAlso CSng(weightGainOnDate1 / weeksPregnantAtRecentContact) > 32 * 42 Then
                    hasRiskFactor = True
                End If
            End If

            If hasRiskFactor Then
                AddRiskFactor("133", False, participant, "")
            End If

        End If

    End Sub


#End Region


#Region "Anemia (Certify or Add, no Cancel)"


    ''' <summary>
    ''' Assigns 201 when the most recent matching bloodwork shows hemoglobin or hematocrit below the
    ''' cutoff for the participant's status, age band, municipality and smoking. It adds the factor
    ''' as high risk only when a value is also below the H threshold after the altitude increment
    ''' and the reference is high risk.
    ''' </summary>
    Private Sub CheckForRiskFactorAnemia(ByVal participant As Participant)
        Dim ageCriteria As String = String.Empty
        Dim smokingAmount As Int32 = 0
        ' Starts as an empty Bloodwork rather than Nothing, so when no item is found the checks
        ' below run against that object's default values.
        Dim recentBloodwork As New Bloodwork
        'Find the latest bloodwork item. First try to find in pending cert period or find in current cert period

        If participant.BloodworkItems IsNot Nothing AndAlso participant.BloodworkItems.Count > 0 Then


            ' A pending certification searches with MostRecent, and a valid current one with
            ' MostRecentInCertPeriod; both start from the certification start date.
            If participant.Certification.CertificationId = participant.Member.PendingCertificationId Then
                recentBloodwork = participant.BloodworkItems.MostRecent(participant.Certification.StartDate)
            ElseIf participant.Certification.IsValid Then
                recentBloodwork = participant.BloodworkItems.MostRecentInCertPeriod(participant.Certification.StartDate)
            End If
        End If


        ' The bloodwork is used only when it was recorded under the same WIC status as the
        ' certification.
        If recentBloodwork IsNot Nothing AndAlso participant.Certification.WicStatusCode = recentBloodwork.WicStatusCode AndAlso RiskFactorCanBeSystemAssigned("201", participant) Then

            Dim anemiaCutoffs As AnemiaCutoff
            Dim isHRP As Boolean

            Dim hgbCancelThold As Double
            Dim hctCancelThold As Double
            If participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.Pregnant And PregnancyAvailable(participant) Then
                If IsDate(participant.Certification.StartDate) AndAlso IsDate(participant.Pregnancy.LmpStartDate) _
                    AndAlso participant.Pregnancy.LmpStartDate <> System.DateTime.MinValue Then
                    ' Weeks at certification use / with rounding, as in the weight-gain check, and
                    ' weeks beyond 40 match no Case and leave ageCriteria empty.
                    Dim weeksPregnantAtCertification As Int32 = DateDiff(DateInterval.Day, participant.Pregnancy.LmpStartDate, participant.Certification.StartDate) / 7
                    Select Case weeksPregnantAtCertification
                        Case 0 To InfantChildLowerLimit6Month
                            ageCriteria = "1"
                        Case 14 To 27
                            ageCriteria = "2"
                        Case 28 To 40
                            ageCriteria = "3"
                    End Select
                Else
                    ' Assigning the Integer 0 stores the text "0", which matches none of the
                    ' string Case labels used later.
                    ageCriteria = 0
                End If
            Else
                Dim participantAge As New WicCommon.Utilities.Age

                ' Age is measured at today's date, not at the certification start.
                WicCommon.Utilities.GetAge(participant.Member.DateOfBirth, Today, participantAge)
                ' Numeric assignments in these branches store "1", "2" or "3" as text, which is
                ' why the Case "1" style labels further down still match.
                If participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.BreastFeeding Or participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.NonBreastFeeding Then
                    If participantAge.Years >= TwelveMonths And participantAge.Years <= 14 Then
                        ageCriteria = 1
                    ElseIf participantAge.Years >= 15 And participantAge.Years <= 17 Then
                        ageCriteria = 2
                    Else
                        ageCriteria = 3
                    End If
                ElseIf participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.Child Then
                    ' A child of any age other than 1 through 5 years leaves ageCriteria empty, as
                    ' does an infant older than 11 months.
                    If participantAge.Years = 1 Then
                        ageCriteria = 1
                    ElseIf participantAge.Years >= 2 And participantAge.Years <= 5 Then
                        ageCriteria = 2
                    End If
                ElseIf participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.Infant Then
                    If participantAge.Years = 0 And participantAge.Months < 6 Then
                        ageCriteria = 1
                    ElseIf participantAge.Years = 0 And (participantAge.Months >= 6 And participantAge.Months <= 11) Then
                        ageCriteria = 2
                    End If
                End If
            End If

            ' Pregnancy and postpartum are both tested on the certification status. Assigning
            ' the Double to an Int32 rounds it, and non-numeric text throws.
            If participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.Pregnant Then
                If PregnancyAvailable(participant) Then
                    If participant.Pregnancy.CurrentCigarettesPerDay.Length > 0 Then
                        smokingAmount = Convert.ToDouble(participant.Pregnancy.CurrentCigarettesPerDay)
                    Else
                        smokingAmount = 0
                    End If
                End If
            ElseIf participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.BreastFeeding Or participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.NonBreastFeeding Then
                If PostpartumInfoAvailable(participant) Then
                    If participant.Postpartum.CurrentCigarettesPerDay.Length > 0 Then
                        smokingAmount = Convert.ToDouble(participant.Postpartum.CurrentCigarettesPerDay)
                    Else
                        smokingAmount = 0
                    End If
                End If
            Else
                smokingAmount = 0
            End If
            'Anemia Findings.
            'Retrieve the cut-offs for current participant being examined and his age, status, smoking information.
            anemiaCutoffs = GetAnemiaCutoff(participant.Certification.WicStatusCode, ageCriteria, participant.Household.LegalMunicipalityCode, smokingAmount)
            'Boolean that determines whether Risk Factor Reference is High Risk
            isHRP = IsRiskFactorReferenceHighRisk("201", participant)
            Dim hasRiskFactor As Boolean = False
            Dim riskFactorCancel As Boolean = False
            'Indicate that anemia cut-offs for this patient could be retrieved
            If anemiaCutoffs IsNot Nothing Then
                'Check for a low hemoglobin or a low hematocrit
                Dim hgbThresholdBool As Integer = If(recentBloodwork.Hemoglobin <> Decimal.Zero AndAlso recentBloodwork.Hemoglobin < anemiaCutoffs.HemoglobinThresholdValue, 1, 0)
                ' A zero reading counts as no measurement, so that value can never trigger the
                ' factor.
                Dim hctThresholdBool As Integer = If(recentBloodwork.Hematocrit <> Decimal.Zero AndAlso recentBloodwork.Hematocrit < anemiaCutoffs.HematocritThresholdValue, 1, 0)

                ' The two flags are Integers, so Or yields 0 or 1. And with a Boolean then treats
                ' True as -1, giving 1 And -1 = 1 for a non-delayed draw and 0 for a delayed one.
                If (hgbThresholdBool Or hctThresholdBool) And (recentBloodwork.IsDelayed = False) Then
                    hasRiskFactor = True

                    ' The H thresholds stay 0.0 unless a list index is chosen below, and then only
                    ' the altitude increment can raise them.
                    hgbCancelThold = 0.0
                    hctCancelThold = 0.0
                    Dim hgbCancelThresholdIndex = -1
                    Dim hctCancelThresholdIndex = -1
                    Dim pregnancyRiskFactorThresholds As RiskFactorThresholds
                    ' The H list is read by position. For women's statuses the position is 8 times
                    ' the age band offset plus 2 times the smoking category, hemoglobin first and
                    ' hematocrit next, so positions run up to 23.
                    pregnancyRiskFactorThresholds = GetRiskFactorThresholds(CInt(RiskFactorCode201), participant, "H")
                    If Not pregnancyRiskFactorThresholds Is Nothing Then
                        If pregnancyRiskFactorThresholds.Count > 0 Then
                            If participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.BreastFeeding Or participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.NonBreastFeeding Or participant.Certification.WicStatusCode = WicCommon.Enums.WicStatusCode.Pregnant Then
                                ' Only smoking categories 0 to 3 pick positions. For example, age
                                ' band "2" with category 1 gives positions 10 and 11.
                                Dim smokingAmountCategory As Int32 = GetSmokingAmount(smokingAmount)
                                Select Case ageCriteria
                                    Case "1"
                                        Select Case smokingAmountCategory
                                            Case 0
                                                hgbCancelThresholdIndex = 0
                                                hctCancelThresholdIndex = 1
                                            Case 1
                                                hgbCancelThresholdIndex = 2
                                                hctCancelThresholdIndex = 3
                                            Case 2
                                                hgbCancelThresholdIndex = 4
                                                hctCancelThresholdIndex = 5
                                            Case 3
                                                hgbCancelThresholdIndex = 6
                                                hctCancelThresholdIndex = 7
                                        End Select
                                    Case "2"
                                        Select Case smokingAmountCategory
                                            Case 0
                                                hgbCancelThresholdIndex = 8
                                                hctCancelThresholdIndex = 9
                                            Case 1
                                                hgbCancelThresholdIndex = 10
                                                hctCancelThresholdIndex = 11
                                            Case 2
                                                hgbCancelThresholdIndex = 12
                                                hctCancelThresholdIndex = 13
                                            Case 3
                                                hgbCancelThresholdIndex = 14
                                                hctCancelThresholdIndex = 15
                                        End Select
                                    Case "3"
                                        Select Case smokingAmountCategory
                                            Case 0
                                                hgbCancelThresholdIndex = 16
                                                hctCancelThresholdIndex = 17
                                            Case 1
                                                hgbCancelThresholdIndex = 18
                                                hctCancelThresholdIndex = 19
                                            Case 2
                                                hgbCancelThresholdIndex = 20
                                                hctCancelThresholdIndex = 21
                                            Case 3
                                                hgbCancelThresholdIndex = 22
                                                hctCancelThresholdIndex = 23
                                        End Select
                                End Select
                            Else
                                ' Children and infants use positions 0 to 3, with two per age
                                ' band.
                                Select Case ageCriteria
                                    Case "1"
                                        hgbCancelThresholdIndex = 0
                                        hctCancelThresholdIndex = 1
                                    Case "2"
                                        hgbCancelThresholdIndex = 2
                                        hctCancelThresholdIndex = 3
                                End Select
                            End If

                            ' Both positions must be set before anything is read; an empty or
                            ' unmatched age band or smoking category leaves the thresholds at 0.0.
                            If hgbCancelThresholdIndex >= 0 And hctCancelThresholdIndex >= 0 Then
                                hgbCancelThold = CDbl(pregnancyRiskFactorThresholds.Item(hgbCancelThresholdIndex).FieldValue)
                                hctCancelThold = CDbl(pregnancyRiskFactorThresholds.Item(hctCancelThresholdIndex).FieldValue)
                            End If

                            Dim participantLegalMunicipalityCode As String = participant.Household.LegalMunicipalityCode

                            Dim legalMunicipalities As New WicUtil.LegalMunicipalities
                            Dim legalMuniHT As New WicUtil.LegalMunicipalities
                            Dim mySessionLocalReferenceData As New WicLocalCache.LocalReferenceData
                            ' Loads the municipality reference table so that the participant's
                            ' legal municipality code can be matched to an altitude code.
                            mySessionLocalReferenceData.GetData(WicLocalCache.LocalReferenceData.TableEnum.LegalMunicipalities, WicUtil.Mapping.LegalMunicipalityMapping.GetMappings, legalMunicipalities, Nothing, False)

                            Dim legalMunicipality As New WicUtil.LegalMunicipality

                            Dim fieldValueFilters As New BpdsDa.Filters
                            fieldValueFilters.Add(New BpdsDa.Filter("LegalMunicipalityId", BpdsDa.OperatorType.IsEqualTo, participantLegalMunicipalityCode), BpdsDa.ComparerType.And)
                            legalMuniHT = CType(legalMunicipalities.Search(fieldValueFilters), WicUtil.LegalMunicipalities)
                            Dim altitudeCode As String = String.Empty
                            ' An unknown municipality leaves the altitude code empty, so no
                            ' increment is added.
                            If legalMuniHT.Count > 0 Then
                                altitudeCode = legalMuniHT(0).AltitudeId
                            End If
                            ' Codes 00 to 03 add nothing. 04, 06 and 07 add 0.2 and 0.5, 05 adds
                            ' 0.1 and 0.5, 08 to 10 add 0.3 and 1, and 11 adds 0.4 and 1. For
                            ' example, a hemoglobin threshold of 11.0 at code 08 becomes 11.3.
                            Select Case altitudeCode
                                Case "00"
                                    hgbCancelThold = hgbCancelThold + 0
                                    hctCancelThold = hctCancelThold + 0
                                Case "01"
                                    hgbCancelThold = hgbCancelThold + 0
                                    hctCancelThold = hctCancelThold + 0
                                Case "02"
                                    hgbCancelThold = hgbCancelThold + 0
                                    hctCancelThold = hctCancelThold + 0
                                Case "03"
                                    hgbCancelThold = hgbCancelThold + 0
                                    hctCancelThold = hctCancelThold + 0
                                Case "04"
                                    hgbCancelThold = hgbCancelThold + 0.2
                                    hctCancelThold = hctCancelThold + 0.5
                                Case "05"
                                    hgbCancelThold = hgbCancelThold + 0.1
                                    hctCancelThold = hctCancelThold + 0.5
                                Case "06"
                                    hgbCancelThold = hgbCancelThold + 0.2
                                    hctCancelThold = hctCancelThold + 0.5
                                Case "07"
                                    hgbCancelThold = hgbCancelThold + 0.2
                                    hctCancelThold = hctCancelThold + 0.5
                                Case "08"
                                    hgbCancelThold = hgbCancelThold + 0.3
                                    hctCancelThold = hctCancelThold + 1
                                Case "09"
                                    hgbCancelThold = hgbCancelThold + 0.3
                                    hctCancelThold = hctCancelThold + 1
                                Case "10"
                                    hgbCancelThold = hgbCancelThold + 0.3
                                    hctCancelThold = hctCancelThold + 1
                                Case "11"
                                    hgbCancelThold = hgbCancelThold + 0.4
                                    hctCancelThold = hctCancelThold + 1
                            End Select

                            ' As with the first cutoffs, a zero reading is skipped, and the
                            ' Decimal values are converted to Double to compare with the Double
                            ' thresholds.
                            Dim hgbCancelThresholdBool As Integer = If(recentBloodwork.Hemoglobin <> Decimal.Zero AndAlso Convert.ToDouble(recentBloodwork.Hemoglobin) < hgbCancelThold, 1, 0)
                            Dim hctCancelThresholdBool As Integer = If(recentBloodwork.Hematocrit <> Decimal.Zero AndAlso Convert.ToDouble(recentBloodwork.Hematocrit) < hctCancelThold, 1, 0)

                            If hgbCancelThresholdBool Or hctCancelThresholdBool Then
                                riskFactorCancel = True
                            End If
                        End If
                    End If
                End If

            End If
            ' isHRP is always True in this branch, so the factor is added as high risk; any other
            ' case with hasRiskFactor adds it as not high risk.
            If hasRiskFactor And riskFactorCancel And isHRP Then
                AddRiskFactor("201", isHRP, participant, "")
            ElseIf hasRiskFactor Then
                AddRiskFactor("201", False, participant, "")
            End If

        End If
    End Sub


#End Region


#Region "Lead Poisoning (Certify or Add, no Cancel)"


    ''' <summary>
    ''' Assigns 211 when the most recent matching bloodwork has a lead value at or above the S
    ''' threshold, and marks it high risk when the value also reaches the H threshold and the
    ''' reference is high risk.
    ''' </summary>
    Private Sub CheckForLeadPoisoning(ByVal participant As Participant)
        If RiskFactorCanBeSystemAssigned("211", participant) Then
            ' Unlike the anemia check, no WIC status comparison is made, so the empty default
            ' Bloodwork can reach the lead comparison when nothing is found.
            Dim recentBloodwork As New Bloodwork
            Dim riskFactorFound As Boolean = False
            Dim addRFHighRisk As Boolean = False
            If participant.BloodworkItems IsNot Nothing AndAlso participant.BloodworkItems.Count > 0 Then

                If participant.Certification.CertificationId = participant.Member.PendingCertificationId Then
                    recentBloodwork = participant.BloodworkItems.MostRecent(participant.Certification.StartDate)
                ElseIf participant.Certification.IsValid Then
                    recentBloodwork = participant.BloodworkItems.MostRecentInCertPeriod(participant.Certification.StartDate)
                End If
            End If
            If recentBloodwork IsNot Nothing Then
                Dim leadThresholdMin As Double = 0.0
                Dim leadThresholdMax As Double = 0.0
                Dim pregnancyRiskFactorThresholds As RiskFactorThresholds
                ' The lead thresholds use only the first entry of each set.
                pregnancyRiskFactorThresholds = GetRiskFactorThresholds(CInt("211"), participant, "S")

                If pregnancyRiskFactorThresholds IsNot Nothing AndAlso pregnancyRiskFactorThresholds.Count > 0 AndAlso pregnancyRiskFactorThresholds.Item(0).FieldValue <> "" Then
                    leadThresholdMin = CDbl(pregnancyRiskFactorThresholds.Item(0).FieldValue)
                Else
                    ' Default S threshold when the set is missing, empty or blank.
                    leadThresholdMin = 5.0

                End If

                pregnancyRiskFactorThresholds = GetRiskFactorThresholds(CInt("211"), participant, "H")

                If pregnancyRiskFactorThresholds IsNot Nothing AndAlso pregnancyRiskFactorThresholds.Count > 0 AndAlso pregnancyRiskFactorThresholds.Item(0).FieldValue <> "" Then
                    leadThresholdMax = CDbl(pregnancyRiskFactorThresholds.Item(0).FieldValue)
                Else
                    ' Default H threshold under the same conditions. With both defaults, a lead
                    ' value of 7 sets the factor as not high risk, and 12 sets it as high risk if
                    ' the reference allows.
                    leadThresholdMax = 10.0

                End If

                If recentBloodwork.Lead >= leadThresholdMin Then
                    riskFactorFound = True
                    If recentBloodwork.Lead >= leadThresholdMax AndAlso IsRiskFactorReferenceHighRisk("211", participant) Then
                        addRFHighRisk = True
                    End If
                End If
            End If

            If riskFactorFound Then
                AddRiskFactor("211", addRFHighRisk, participant, "")
            End If
        End If
    End Sub


#End Region



#Region "Preterm Delivery (Certify or add no changes)"


    ''' <summary>
    ''' Assigns 311 from the woman's recorded history of premature birth, with the high-risk flag
    ''' copied straight from the reference.
    ''' </summary>
    Private Sub CheckForPretermDelivery(ByVal participant As Participant)
        ' The woman-info check comes first here, so RiskFactorCanBeSystemAssigned is not called
        ' when that info is missing.
        If WomanInfoAvailable(participant) AndAlso RiskFactorCanBeSystemAssigned("311", participant) Then
            If participant.Woman.HasHistoryofPrematureBirth = True Then
                'determine if risk factor reference is High Risk
                Dim isHighRisk As Boolean = IsRiskFactorReferenceHighRisk("311", participant)

                AddRiskFactor("311", isHighRisk, participant, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Postpartum counterpart of the check above: it assigns 311 from the postpartum record's
    ''' premature-birth flag. Here RiskFactorCanBeSystemAssigned is tested before the postpartum
    ''' data is checked.
    ''' </summary>
    Private Sub CheckForPretermDeliveryPostPartum(ByVal participant As Participant)
        If RiskFactorCanBeSystemAssigned("311", participant) AndAlso PostpartumInfoAvailable(participant) Then

            If participant.Postpartum.WasPrematureBirth = True Then
                'determine if risk factor reference is High Risk
                Dim isHighRisk As Boolean = IsRiskFactorReferenceHighRisk("311", participant)

                AddRiskFactor("311", isHighRisk, participant, "")
            End If
        End If
    End Sub


#End Region




#End Region


#End Region

End Class
