' Weight and birth-related risk checks for one participant, each deriving a single measure
' (gestational age at birth, BMI, weekly weight-gain rate or weight change) from the participant's
' member, pregnancy, child and anthropometric records. Each check first asks
' RiskFactorCanBeSystemAssigned whether its code may be set automatically, and returns without
' adding anything when that or a data guard fails. Most checks read an "S" threshold list that
' decides whether the factor applies and an "H" list that, together with
' IsRiskFactorReferenceHighRisk, decides whether it is high risk; blank or missing rows fall back
' to constants in the code. A factor is recorded only through AddRiskFactor, at most once per
' call. GetGenderType feeds every CdcStatisticsCalculator BMI call, and GetAge supplies the
' age-at-today used by the underweight and overweight checks.
Imports Wic.Common.Utilities
Imports System.Data.SqlClient
Imports Wic.Common
Imports Wic.PrintBatchServiceReference
Imports DRALENIA.BPDS.Security
Imports Wic.Security.SecurityManager
Imports Wic.Charting
Imports Wic.MailMerge
Imports DRALENIA.BPDS.DataAccess

Partial Public Class ParticipantManager
    Inherits Wic.Common.BusinessManagerBase


    ' Risk Factor thresholds codes

#Region "Risk Factors"

    '****************************************************
    Private Sub CheckForChildPrematurity(ByVal participant As BusinessLogic.Participant)
        '****************************************************
        '**  Description:  Check a child participant for prematurity based on the gestational age at birth.
        '****************************************************

        Dim isHighRisk As Boolean = False
        ' Despite the name this is a flag, set once the gestational age falls at or below the "S"
        ' threshold; only then is the factor added.
        Dim riskFactorReceivedCount As Boolean = False

        ' Age is measured up to today, not up to the birth or the measurement date, so the
        ' under-24-months test below depends on when the check runs.
        Dim ageInMonths As Double = WIC.Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, DateTime.Today)


        ' Both guards must pass before the mother's record is read; a child without a linked
        ' mother keeps a gestational age of 0 and is skipped.
        If ChildAvailable(participant) Then
            If RiskFactorCanBeSystemAssigned(RiskFactorCode142, participant) Then
                Dim gestationlAge As Integer = 0
                ' Gestational age can only be derived from the mother's postpartum record, so the
                ' mother's StateWicId is the link from the child to that record.
                If (participant.Child.MotherStateWicId <> "") Then
                    Dim motherParticipant As BusinessLogic.Participant = GetParticipant(participant.Child.MotherStateWicId)
                    ' The infants listed on the mother's record are matched to this child by
                    ' StateWicId; if several postpartum entries match, the last one read sets the
                    ' gestational age.
                    If (Not motherParticipant.PostPartumInfants Is Nothing AndAlso motherParticipant.PostPartumInfants.Count > 0) Then
                        For Each item As PostPartumInfant In motherParticipant.PostPartumInfants
                            If item.StateWicId = participant.StateWicId Then

                                Dim postpartum As Postpartum = GetPostpartum(item.PostPartumId)
                                ' Comparing a Date with Nothing compares it with Date.MinValue, so
                                ' this test passes only when an LMP start date has actually been
                                ' entered.
                                If postpartum.LmpStartDate > Nothing Then
                                    ' Gestational age is held in days, counted from the LMP start
                                    ' to the child's birth date; for example, a birth 245 days
                                    ' after LMP gives 245.
                                    gestationlAge = DateDiff(DateInterval.Day, postpartum.LmpStartDate, participant.Member.DateOfBirth)
                                End If
                            End If
                        Next
                    End If

                End If

                ' Zero means no matching postpartum record or no LMP date was found, so the
                ' thresholds are neither loaded nor compared.
                If gestationlAge > 0 Then
                    Dim lowerThreshouldValueHM As Double = 0.0
                    Dim upperThreshouldValueHM As Double = 0.0
                    Dim runoutThresholdList As RiskFactorThresholds
                    runoutThresholdList = GetRiskFactorThresholds(RiskFactorCode142, participant, "S")

                    ' Thresholds are stored in weeks as text and converted implicitly to Double; a
                    ' blank or missing "S" row falls back to 37 weeks.
                    If (Not runoutThresholdList Is Nothing AndAlso runoutThresholdList.Count > 0) AndAlso (runoutThresholdList(0).FieldValue <> "") Then
                        lowerThreshouldValueHM = runoutThresholdList(0).FieldValue
                    Else
                        lowerThreshouldValueHM = 37
                    End If
                    ' The "H" row decides high risk and also defaults to 37 weeks, so with both
                    ' defaults every flagged child is high risk whenever the reference allows it.
                    runoutThresholdList = GetRiskFactorThresholds(RiskFactorCode142, participant, "H")
                    If (Not runoutThresholdList Is Nothing AndAlso runoutThresholdList.Count > 0) AndAlso (runoutThresholdList(0).FieldValue <> "") Then
                        upperThreshouldValueHM = runoutThresholdList(0).FieldValue
                    Else
                        upperThreshouldValueHM = 37
                    End If
                    ' Only children younger than 24 months are checked; older children are never
                    ' flagged for prematurity here.
                    If (ageInMonths < 24) Then

                        ' Weeks are turned into days to match gestationlAge: 245 days is at or
                        ' below 37 × 7 = 259, so the factor is received.
                        If (gestationlAge <= lowerThreshouldValueHM * 7) Then
                            riskFactorReceivedCount = True
                            ' High risk needs both the "H" limit and a high-risk reference for
                            ' code 142; either one failing still leaves the factor added as not
                            ' high risk.
                            If (gestationlAge <= upperThreshouldValueHM * 7) AndAlso IsRiskFactorReferenceHighRisk(RiskFactorCode142, participant) Then
                                isHighRisk = True
                            End If
                        End If

                    End If
                End If
                ' The factor is added with an empty final argument; nothing is written when the
                ' child was not flagged.
                If riskFactorReceivedCount Then
                    AddRiskFactor(RiskFactorCode142, isHighRisk, participant, "")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns age in months up to today; a missing Member or an unset birth date returns Nothing,
    ''' which becomes 0.0 for a Double.
    ''' </summary>
    Private Function GetAge(participant As BusinessLogic.Participant) As Double
        ' DateOfBirth <> Nothing tests against Date.MinValue, so an unentered birth date counts as
        ' missing.
        If Not participant.Member Is Nothing AndAlso participant.Member.DateOfBirth <> Nothing Then
            Dim ageMonths As Double = Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, DateTime.Today)
            Return ageMonths
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Maps the member's gender code to the calculator's enum: "M" gives Male and any other code,
    ''' including blank, gives Female.
    ''' </summary>
    Private Function GetGenderType(participant As BusinessLogic.Participant) As CdcStatisticsCalculator.GenderTypeEnum
        ' With no Member the function falls through without a Return and yields the enum's default
        ' (zero) value.
        If Not participant.Member Is Nothing Then
            If participant.Member.GenderCode = "M" Then
                Return CdcStatisticsCalculator.GenderTypeEnum.Male
            Else
                Return CdcStatisticsCalculator.GenderTypeEnum.Female
            End If
        End If

    End Function

    '****************************************************
    Private Sub CheckForUnderweight(ByVal participant As BusinessLogic.Participant)
        '****************************************************
        '** Description:
        '** Checks the participant to determine if their BMI falls below 18.5.
        '****************************************************

        Dim runoutThresholdList As RiskFactorThresholds
        ' A single calculator instance serves the one BMI call below.
        Dim calc As New CdcStatisticsCalculator()
        ' Height stays 0 when no recent contact is found, and the BMI result then decides whether
        ' the check continues.
        Dim currentParticipantBmi As Double
        Dim currentParticipantHeightCm As Double

        ' A recent anthropometric contact is required, because height comes only from that contact
        ' here.
        If (Not participant.AnthropContacts Is Nothing AndAlso Not participant.AnthropContacts.GetRecentAnthropcontact() Is Nothing) Then
            ' The check does not go further unless code 101 may be assigned by the system for this
            ' participant.
            If RiskFactorCanBeSystemAssigned(RiskFactorCode101, participant) Then

                ' Weight is taken only from the pre-pregnancy weight text; without a pregnancy
                ' record or with a blank value it is 0.0.
                Dim PrePregnancyWeightInLB As Double
                If (Not participant.Pregnancy Is Nothing) Then
                    If participant.Pregnancy.PrePregnancyWeight.Length > 0 Then
                        PrePregnancyWeightInLB = Convert.ToDouble(participant.Pregnancy.PrePregnancyWeight)
                    Else
                        PrePregnancyWeightInLB = 0.0
                    End If
                Else
                    PrePregnancyWeightInLB = 0.0
                End If

                ' Pounds are converted to kilograms because the calculator takes metric height and
                ' weight.
                Dim currentParticipantWeightKg As Double = CdcStatisticsCalculator.LbsToKg(PrePregnancyWeightInLB, False)
                Dim recentAnthropcontact As AnthropContact

                recentAnthropcontact = participant.AnthropContacts.GetRecentAnthropcontact()
                If (Not recentAnthropcontact Is Nothing) Then

                    ' Height is whole inches plus eighths: 64 inches and 4 eighths gives 64 + 4 ×
                    ' 0.125 = 64.5 inches.
                    Dim currentParticipantHeightIn As Double = recentAnthropcontact.LengthInches + (recentAnthropcontact.LengthEighths * 0.125)
                    currentParticipantHeightCm = CdcStatisticsCalculator.InchesToCm(currentParticipantHeightIn, False)

                End If

                ' BMI is computed with age as of today from GetAge and the gender from
                ' GetGenderType; only the Bmi property of the result is used.
                currentParticipantBmi = calc.GetBmiStatistics(GetAge(participant), GetGenderType(participant), currentParticipantHeightCm, currentParticipantWeightKg).Bmi
                ' The thresholds are read only when the calculator returns a positive BMI.
                If (currentParticipantBmi > 0) Then

                    Dim runoutThresholdListSmall As Double = 0.0
                    Dim runoutThresholdListHigh As Double = 0.0

                    ' "S" is the threshold that decides whether underweight applies; a blank or
                    ' missing row defaults to 18.5.
                    runoutThresholdList = GetRiskFactorThresholds(RiskFactorCode101, participant, "S")

                    If (Not runoutThresholdList Is Nothing AndAlso runoutThresholdList.Count > 0) AndAlso (runoutThresholdList(0).FieldValue <> "") Then
                        runoutThresholdListSmall = runoutThresholdList(0).FieldValue
                    Else
                        runoutThresholdListSmall = 18.5
                    End If
                    ' "H" is the high-risk threshold, also defaulting to 18.5 when no usable row
                    ' exists.
                    runoutThresholdList = GetRiskFactorThresholds(RiskFactorCode101, participant, "H")
                    If (Not runoutThresholdList Is Nothing AndAlso runoutThresholdList.Count > 0) AndAlso (runoutThresholdList(0).FieldValue <> "") Then
                        runoutThresholdListHigh = runoutThresholdList(0).FieldValue
                    Else
                        runoutThresholdListHigh = 18.5
                    End If
                    Dim highRisk As Boolean = False
                    Dim riskFactorReceived As Boolean = False
                    ' The comparison is strict: a BMI of exactly 18.5 is not flagged, while 17.9
                    ' is, under the default thresholds.
                    If (currentParticipantBmi < (runoutThresholdListSmall)) Then
                        riskFactorReceived = True
                        ' High risk needs the BMI also below the "H" threshold and a high-risk
                        ' reference for code 101.
                        If (currentParticipantBmi < runoutThresholdListHigh) AndAlso _
                            IsRiskFactorReferenceHighRisk(RiskFactorCode101, participant) Then
                            highRisk = True
                        End If
                    End If

                    ' The factor is added once, carrying the high-risk flag worked out above.
                    If riskFactorReceived Then
                        AddRiskFactor(RiskFactorCode101, highRisk, participant, "")
                    End If
                End If
            End If
        End If
    End Sub

    '****************************************************
    Private Sub CheckForOverWeight(ByVal participant As BusinessLogic.Participant)
        '****************************************************
        '** Description:
        '** Checks the participant to determine if their BMI falls at or above 25.0.
        '****************************************************

        If (Not participant.Pregnancy Is Nothing) Then
            ' Code 111 is checked only for participants with a pregnancy record, and only when the
            ' system may assign it.
            If RiskFactorCanBeSystemAssigned(RiskFactorCode111, participant) Then

                Dim prePregnancyWeight As Double = 0.0
                ' Blank pre-pregnancy weight leaves the weight at 0.0, which stops the BMI from
                ' being computed.
                If (Not participant.Pregnancy Is Nothing) AndAlso participant.Pregnancy.PrePregnancyWeight.Length > 0 Then
                    prePregnancyWeight = Convert.ToDouble(participant.Pregnancy.PrePregnancyWeight)
                End If

                Dim prepregHeightInInches As Double = 0
                ' Height prefers the numeric pre-pregnancy height; otherwise it falls back to the
                ' most recent anthropometric contact, in inches plus eighths.
                If (participant.Pregnancy.PrePregnancyHeight.Length > 0 AndAlso IsNumeric(participant.Pregnancy.PrePregnancyHeight)) Then
                    prepregHeightInInches = participant.Pregnancy.PrePregnancyHeight
                ElseIf (Not participant.AnthropContacts Is Nothing AndAlso Not participant.AnthropContacts.GetRecentAnthropcontact() Is Nothing) Then
                    Dim recentAnthropcontact As AnthropContact
                    recentAnthropcontact = participant.AnthropContacts.GetRecentAnthropcontact()
                    ' For example, 62 inches and 6 eighths gives 62 + 6 × 0.125 = 62.75 inches.
                    prepregHeightInInches = recentAnthropcontact.LengthInches + (recentAnthropcontact.LengthEighths * 0.125)
                End If

                ' BMI stays 0.0 unless both height and weight are known, and a zero BMI skips the
                ' threshold comparison.
                Dim currentParticipantBmi As Double = 0.0
                ' And is not short-circuiting, so both sides are evaluated; both values must be
                ' positive for the BMI to be computed.
                If (prepregHeightInInches > 0 And prePregnancyWeight > 0) Then
                    Dim calc As New CdcStatisticsCalculator()
                    Dim prepregHeightInCm As Double = CdcStatisticsCalculator.InchesToCm(prepregHeightInInches, False)
                    Dim prepregnancyWeigihtInKg As Double = CdcStatisticsCalculator.LbsToKg(prePregnancyWeight, False)
                    ' BMI is computed from pre-pregnancy height and weight, with the calculator
                    ' also given age as of today and gender.
                    currentParticipantBmi = calc.GetBmiStatistics(GetAge(participant), GetGenderType(participant), prepregHeightInCm, prepregnancyWeigihtInKg).Bmi

                End If
                If currentParticipantBmi > 0 Then
                    Dim runoutThresholdList As RiskFactorThresholds
                    Dim lowerThreshouldValueHM As Double
                    Dim upperThreshouldValueHM As Double
                    ' The "S" threshold decides whether overweight applies and defaults to 25 when
                    ' the row is blank or missing.
                    runoutThresholdList = GetRiskFactorThresholds(RiskFactorCode111, participant, "S")

                    If (Not runoutThresholdList Is Nothing AndAlso runoutThresholdList.Count > 0) AndAlso (runoutThresholdList(0).FieldValue <> "") Then
                        lowerThreshouldValueHM = runoutThresholdList(0).FieldValue
                    Else
                        lowerThreshouldValueHM = 25
                    End If
                    ' The "H" threshold decides high risk and also defaults to 25.
                    runoutThresholdList = GetRiskFactorThresholds(RiskFactorCode111, participant, "H")
                    If (Not runoutThresholdList Is Nothing AndAlso runoutThresholdList.Count > 0) AndAlso (runoutThresholdList(0).FieldValue <> "") Then
                        upperThreshouldValueHM = runoutThresholdList(0).FieldValue
                    Else
                        upperThreshouldValueHM = 25
                    End If


                    Dim highRisk As Boolean = False
                    Dim riskFactorReceived As Boolean = False


                    ' The comparison is inclusive: a BMI of exactly 25 is flagged under the
                    ' default, and 27.5 is too.
                    If (currentParticipantBmi >= lowerThreshouldValueHM) Then
                        riskFactorReceived = True
                        ' High risk needs the BMI at or above "H" and a high-risk reference for
                        ' code 111.
                        If (currentParticipantBmi >= upperThreshouldValueHM) AndAlso IsRiskFactorReferenceHighRisk(RiskFactorCode111, participant) Then
                            highRisk = True
                        End If
                    End If

                    ' The factor is written only when the "S" threshold was reached.
                    If riskFactorReceived Then
                        AddRiskFactor(RiskFactorCode111, highRisk, participant, "")

                    End If
                End If
            End If
        End If

    End Sub

    '****************************************************
    Private Sub CheckForLowMaternalWeightGain(ByVal participant As BusinessLogic.Participant)
        '****************************************************
        '**  Description:  Check a participant for possible Low Maternal Weight Gain.
        '****************************************************

        'Each participants weight gain rate will be compared against the
        '     prenatal_weight_gain (Prenatal Weight Gain) rates corresponding to a previously
        '     determined BMI category. The weight gain rate is calculated by subtracting the
        '     pre-pregnancy weight from the current weight and dividing by the number of weeks
        '     along the participant is in the pregnancy.
        '
        '(6.a.) The prepregnancy BMI is used to find the correspoding prenatal range table
        '       in prenatal_weight_gain -
        '        2 if < 18.5
        '        1 if >= 18.5 and < 25.0
        '        3 if >= 25.0 and < 30.0
        '        4 if >= 30.0 regardless of prepregnancy height
        '
        '(6.b.) Using the current (most recent) anthropometric measurement date and
        '       the pregnancy LMP to calculate the number of weeks along this participant
        '       is in the pregnancy, find the correct record (with given type from
        '       prenatal_weight_gain) with the corresponding weeks_gestation matching
        '       the previously calculated weeks_gestation. Subtract the pre-pregnancy
        '       weight from the current weight. This is the participant's total weight gain. (prenatal_weight_gain.low)
        '       (A)-(B) = (C)
        '
        '(6.c.) Finally if (weight gain) < (prenatal_weight_gain.low) then this participant
        '        is currently underweight.

        Try
            ' Height is kept in inches; it stays 0 when no source gives a value, and the main
            ' guard then skips the check.
            Dim heightInInches As Single = 0
            ' A business rule picks the height source: when pre-pregnancy height is hidden, the
            ' most recent anthropometric contact is used instead.
            If (WebReferenceData.BusinessRules().GetBusinessRuleBoolean("Hide_Prepregnancy_Height")) Then
                Dim anthropcontact As AnthropContact
                anthropcontact = participant.AnthropContacts.GetRecentAnthropcontact()

                If Not anthropcontact Is Nothing Then
                    ' Eighths divided by 8: 63 inches and 2 eighths gives 63.25 inches.
                    heightInInches = anthropcontact.LengthInches + anthropcontact.LengthEighths / 8

                End If
            ElseIf (IsNumeric(participant.Pregnancy.PrePregnancyHeight)) Then
                ' Pre-pregnancy height is used only when it is numeric; it is converted implicitly
                ' from text.
                heightInInches = participant.Pregnancy.PrePregnancyHeight
            End If

            ' All of these must hold before any calculation; And is not short-circuiting, so
            ' PregnancyAvailable is evaluated even when the contact test fails.
            If AnthropContactAvailable(participant, 60) And PregnancyAvailable(participant) AndAlso Not participant.Pregnancy.LmpStartDate = Nothing AndAlso heightInInches > 0 AndAlso participant.Pregnancy.PrePregnancyWeight <> "" AndAlso IsNumeric(participant.Pregnancy.PrePregnancyWeight) Then
                '(0.) Check for valid input.
                '(1.) An anthropometric measurement within 60 days preceeding this assessment.
                '(2.) A multiple pregnancy.
                '(3.) A valid participant PrePregnancyHeight.

                If (RiskFactorCanBeSystemAssigned(RiskFactorCode131, participant) AndAlso participant.Pregnancy.IsExpectingMultipleBirths = False) Then

                    Dim PregnancyStartDate As Date = participant.Pregnancy.LmpStartDate
                    ' Unlike the other BMI checks, age is measured at the LMP date, so the BMI
                    ' reflects the participant's age at the start of the pregnancy.
                    Dim ageInMonths As Double = Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, PregnancyStartDate)
                    Dim CdcCalculator = New CdcStatisticsCalculator()
                    Dim heightInCm As Double = CdcStatisticsCalculator.InchesToCm(heightInInches, False)
                    ' The pre-pregnancy weight text is converted implicitly; the guard above has
                    ' already required it to be numeric.
                    Dim weightInKg As Double = CdcStatisticsCalculator.LbsToKg(participant.Pregnancy.PrePregnancyWeight, False)
                    Dim currentParticipantBmi As Double = CdcCalculator.GetBmiStatistics(ageInMonths, GetGenderType(participant), heightInCm, weightInKg).Bmi

                    '(5.a.) Determine which table in prenatal_weight_gain to use.

                    Dim typeOfPrenatalTable As Int16
                    ' The type stays 0 when BMI is not positive; the prenatal table is then
                    ' filtered on Type 0 and the "H" row lookup below matches no case.
                    typeOfPrenatalTable = 0


                    If currentParticipantBmi > 0 Then
                        Select Case currentParticipantBmi
                            Case Is >= 30 'Type 4
                                typeOfPrenatalTable = 4

                            Case Is >= 25.0 'Type 3
                                typeOfPrenatalTable = 3

                            Case Is >= 18.5 'Type 1
                                typeOfPrenatalTable = 1
                            Case Is < 18.5 'Type 2
                                typeOfPrenatalTable = 2
                        End Select
                    End If

                    '(5.b.) Calculate the participant's weight gain rate.

                    Dim startWeight As Double = 1000.0
                    ' The startWeight declared just above begins at 1000.0 and is replaced by an
                    ' "H" threshold row picked by table type, then by a per-week slope once a
                    ' gestation bracket is found.
                    Dim StartWeek As Double = 0
                    Dim EndWeek As Double = 0
                    Dim myWeightGain As Double = 0
                    Dim weightLoss As Double = 0
                    Dim totalWeeks As Integer
                    Dim Range As Short

                    'Get Thresholds for use below
                    Dim runoutThresholdList2 As RiskFactorThresholds
                    ' Only the "H" list is read for code 131, and its rows are indexed by table
                    ' type: type 2 uses row 0, type 1 row 1, type 3 row 2 and type 4 row 3.
                    runoutThresholdList2 = GetRiskFactorThresholds(RiskFactorCode131, participant, "H")

                    ' The whole lookup is skipped unless row 0 holds a value, even when a
                    ' different row is the one needed.
                    If (Not runoutThresholdList2 Is Nothing AndAlso runoutThresholdList2.Count > 0) AndAlso (runoutThresholdList2(0).FieldValue <> "") Then
                        Select Case typeOfPrenatalTable
                            Case 1
                                ' Rows beyond row 0 are read only if the list is long enough;
                                ' otherwise startWeight keeps 1000.0.
                                If runoutThresholdList2.Count > 1 Then startWeight = runoutThresholdList2(1).FieldValue
                            Case 2
                                startWeight = runoutThresholdList2(0).FieldValue
                            Case 3
                                If runoutThresholdList2.Count > 2 Then startWeight = runoutThresholdList2(2).FieldValue
                            Case 4
                                If runoutThresholdList2.Count > 3 Then startWeight = runoutThresholdList2(3).FieldValue
                        End Select
                    End If

                    ' Prenatal weight-gain rows come from the local reference cache, restricted to
                    ' the chosen BMI table type.
                    Dim bpdsLocalCache As New LocalCache.LocalReferenceData
                    Dim prenatalList As New PrenatalWeightGainList
                    Dim prenatalFilters As New Filters
                    Dim prenatalMappings As FieldMappings = Charting.Mapping.PrenatalWeightGainMapping.GetMappings

                    ' Ascending WeeksGestation order is required: the loop below treats each pair
                    ' of neighbouring rows as one bracket of gestation weeks.
                    prenatalMappings.OrderBy.Add("Type", SortDirection.Ascending)
                    prenatalMappings.OrderBy.Add("WeeksGestation", SortDirection.Ascending)

                    ' The filter keeps only rows of the chosen table type, so each bracket
                    ' compares like with like.
                    prenatalFilters.Add(New Filter("Type", OperatorType.Equal, typeOfPrenatalTable), ComparerType.AND_)

                    bpdsLocalCache.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.PrenatalWeightGain, _
                                prenatalMappings, prenatalList, prenatalFilters, False)

                    'Do some calculations.
                    Dim recentAnthropcontact As AnthropContact

                    ' The same most recent contact supplies both the current weight and the date
                    ' used for gestation weeks.
                    recentAnthropcontact = participant.AnthropContacts.GetRecentAnthropcontact()

                    ' Ounces are divided by 16: 150 lb 8 oz gives 150.5 lb.
                    Dim currentWeightPounds As Double = recentAnthropcontact.WeightPounds + (recentAnthropcontact.WeightOunces / 16)


                    ' Total gain since before the pregnancy; a loss gives a negative value.
                    myWeightGain = currentWeightPounds - participant.Pregnancy.PrePregnancyWeight

                    ' Days divided by 7 yields a Double that is rounded to the nearest Integer on
                    ' assignment: 150 days gives 21.43, stored as 21, and 95 days gives 13.57,
                    ' stored as 14.
                    totalWeeks = DateDiff(DateInterval.Day, PregnancyStartDate, recentAnthropcontact.MeasurementDate) / 7
                    ' These reset values stand if no bracket matches below.
                    EndWeek = 0
                    StartWeek = 0
                    ' weightLoss starts as the threshold-derived startWeight (or 1000.0) and keeps
                    ' that value for the two-measurement check if no bracket matches.
                    weightLoss = startWeight
                    Dim riskFactorReceived As Boolean = False
                    Dim highRisk As Boolean = False
                    ' A list with fewer than two rows gives an empty loop, so no bracket is found
                    ' and the first test cannot flag the factor.
                    For Range = 1 To prenatalList.Count - 1
                        ' A bracket matches when totalWeeks is above the previous row's weeks and
                        ' at or below the current row's weeks, so EndWeek below is always
                        ' positive.
                        If totalWeeks > prenatalList(Range - 1).WeeksGestation And totalWeeks <= prenatalList(Range).WeeksGestation Then

                            ' startWeight becomes the expected minimum gain per week in this
                            ' bracket: rows (13 weeks, low 1.0) and (20 weeks, low 4.5) give (4.5
                            ' − 1.0) / 7 = 0.5.
                            startWeight = (prenatalList(Range).Low - prenatalList(Range - 1).Low) / (prenatalList(Range).WeeksGestation - prenatalList(Range - 1).WeeksGestation)
                            ' Weeks past the bracket's start: at 16 weeks in the bracket above,
                            ' EndWeek = 16 − 13 = 3.
                            EndWeek = totalWeeks - prenatalList(Range - 1).WeeksGestation

                            ' Actual weekly gain beyond the bracket's starting low: a gain of 2.0
                            ' gives (2.0 − 1.0) / 3 ≈ 0.33.
                            StartWeek = ((myWeightGain - (prenatalList(Range - 1).Low))) / EndWeek
                            ' The same rate with one week of expected gain added, used as the
                            ' stricter high-risk test: (2.0 + 0.5 − 1.0) / 3 = 0.5.
                            weightLoss = ((myWeightGain + startWeight - (prenatalList(Range - 1).Low))) / EndWeek

                            ' In the example 0.33 < 0.5, so the factor is received; 0.5 is not
                            ' below 0.5, so it is not high risk.
                            If StartWeek < startWeight Then
                                riskFactorReceived = True
                                If weightLoss < startWeight AndAlso IsRiskFactorReferenceHighRisk(RiskFactorCode131, participant) Then
                                    highRisk = True
                                End If
                            End If
                            ' Only the first matching bracket is evaluated.
                            Exit For
                        End If
                    Next

                    'Check previous risk factor values. Use if we have two measurments in the contact OR if theres a previous contact that is close to this one.
                    Dim PreviousAnthropContact As New AnthropContact
                    ' Weekly gain between the previous and the most recent measurement; it stays 0
                    ' when no earlier contact qualifies.
                    Dim previousstartWeight As Double = 0
                    Dim precontactFound As Boolean = False

                    ' The second test runs only past a gestation-week limit and when the
                    ' two-measurement business rule is on; And evaluates the business rule in
                    ' every case.
                    If (totalWeeks > InfantChildLowerLimit6Month And WebReferenceData.BusinessRules.GetBusinessRuleBoolean("UseTwoMostRecentMesurementsRF131P")) Then


                        Dim allAnthropContacts As New AnthropContacts
                        Dim PreviousAnthropContacts As New AnthropContacts

                        'Get Anthro contacts back
                        allAnthropContacts = participant.AnthropContacts
                        ' Candidate contacts run from 91 days (13 weeks) after LMP up to today.
                        PreviousAnthropContacts = allAnthropContacts.GetAnthropContactsInDateRange(participant.Pregnancy.LmpStartDate.AddDays(91), Date.Today)

                        ' The first contact, in the collection's own order, that falls in the
                        ' current certification, is more than 91 days after LMP and is at least 7
                        ' days before the most recent measurement is taken as the previous one.
                        For Each PreviousAnthropContact In PreviousAnthropContacts
                            If (PreviousAnthropContact.MeasurementDate >= participant.Certification.StartDate) AndAlso _
                                (PreviousAnthropContact.MeasurementDate > participant.Pregnancy.LmpStartDate.AddDays(91)) AndAlso _
                                (PreviousAnthropContact.MeasurementDate <= recentAnthropcontact.MeasurementDate.AddDays(-7)) Then
                                precontactFound = True 'stop looking
                                Exit For
                            End If
                        Next


                        If (precontactFound) Then

                            ' Despite the name this is weeks between the two measurements, and the
                            ' 7-day rule above keeps it at least 1, so the division below cannot
                            ' be by zero.
                            Dim precontactDays = DateDiff(DateInterval.Day, PreviousAnthropContact.MeasurementDate, recentAnthropcontact.MeasurementDate) / 7
                            Dim previousWeightPounds As Double = PreviousAnthropContact.WeightPounds + (PreviousAnthropContact.WeightOunces / 16)

                            ' Weekly gain between the two contacts: 150.5 lb now and 149.5 lb two
                            ' weeks earlier gives 0.5 lb per week.
                            previousstartWeight = ((currentWeightPounds - previousWeightPounds) / precontactDays)

                            ' This test can add the factor as high risk even when the bracket test
                            ' did not flag it; it compares against weightLoss, which is the
                            ' bracket's high-risk rate or the unchanged startWeight.
                            If IsRiskFactorReferenceHighRisk(RiskFactorCode131, participant) And previousstartWeight < weightLoss Then
                                riskFactorReceived = True
                                highRisk = True
                            End If

                        End If
                    End If

                    ' A single factor is added, reflecting whichever of the two tests set the
                    ' flags.
                    If riskFactorReceived Then
                        AddRiskFactor(RiskFactorCode131, highRisk, participant, "")
                    End If

                End If
            End If
        Catch ex As Exception
            ' Throw with no argument rethrows the same exception with its original stack trace;
            ' nothing else is done on failure.
            Throw
        End Try

    End Sub

#End Region


    '****************************************************
    Private Sub CheckForMaternalWeightLoss(ByVal participant As BusinessLogic.Participant)
        '****************************************************
        '**  Description:  Check a pregnant participant for Maternal Weight Loss.
        '****************************************************

        Dim isHighRisk As Boolean = False
        ' A flag, not a count: it is set when the weight change reaches the "S" threshold for the
        ' pregnancy stage.
        Dim riskFactorReceivedCount As Boolean = False

        ' The participant's anthropometric records must exist before any contact is read.
        If Not participant.AnthropContacts Is Nothing Then
            If RiskFactorCanBeSystemAssigned(RiskFactorCode132, participant) Then


                ' Uses the same 60-day anthropometric availability test as the low weight gain
                ' check.
                If (AnthropContactAvailable(participant, 60)) Then
                    Dim recentAnthropcontact As AnthropContact
                    recentAnthropcontact = participant.AnthropContacts.GetRecentAnthropcontact()
                    ' The measurement must come after the LMP start and a pre-pregnancy weight
                    ' must be entered, otherwise the weight change cannot be measured.
                    If (Not recentAnthropcontact Is Nothing AndAlso participant.Pregnancy.PrePregnancyWeight.Length > 0 AndAlso participant.Pregnancy.LmpStartDate < recentAnthropcontact.MeasurementDate) Then
                        Dim RiskFactorLoadedHM As RiskFactorThresholds
                        Dim RiskFactorLoadedLM As RiskFactorThresholds
                        ' Both threshold lists are loaded once; each pregnancy stage below reads
                        ' its own row index from them.
                        RiskFactorLoadedLM = GetRiskFactorThresholds(RiskFactorCode132, participant, "S")
                        RiskFactorLoadedHM = GetRiskFactorThresholds(RiskFactorCode132, participant, "H")


                        Dim prePregnancyWeightInLB As Double = 0.0
                        Dim recentWeightLB As Double = 0.0


                        Dim prePregnancyWeightThreshouldValueLB As Double
                        Dim highPrePregnancyWeightThreshouldValueLB As Double

                        prePregnancyWeightInLB = Convert.ToDouble(participant.Pregnancy.PrePregnancyWeight)
                        ' Ounces × 0.0625 is ounces / 16: 138 lb 8 oz gives 138.5 lb.
                        recentWeightLB = recentAnthropcontact.WeightPounds + (recentAnthropcontact.WeightOunces * 0.0625)


                        Dim TotalDaysSinceStart As Integer
                        ' Despite the name this holds weeks: days since LMP divided by 7 and
                        ' rounded to the nearest Integer on assignment.
                        TotalDaysSinceStart = DateDiff(DateInterval.Day, participant.Pregnancy.LmpStartDate, recentAnthropcontact.MeasurementDate) / 7

                        ' Weeks are split into three stages, each using its own threshold row;
                        ' weeks that fall in no case add nothing.
                        Select Case TotalDaysSinceStart

                            Case Is < 14

                                ' Row 0 applies before week 14; a blank or missing value defaults
                                ' to 0, so any drop below pre-pregnancy weight is flagged.
                                If ((Not RiskFactorLoadedLM Is Nothing AndAlso RiskFactorLoadedLM.Count > 0) AndAlso (RiskFactorLoadedLM(0).FieldValue <> "")) Then
                                    prePregnancyWeightThreshouldValueLB = RiskFactorLoadedLM(0).FieldValue

                                Else
                                    prePregnancyWeightThreshouldValueLB = 0
                                End If
                                If (Not RiskFactorLoadedHM Is Nothing AndAlso RiskFactorLoadedHM.Count > 0) AndAlso (RiskFactorLoadedHM(0).FieldValue <> "") Then
                                    highPrePregnancyWeightThreshouldValueLB = RiskFactorLoadedHM(0).FieldValue

                                Else
                                    highPrePregnancyWeightThreshouldValueLB = 0
                                End If
                                ' Strict comparison against pre-pregnancy weight: 138.5 − 140 =
                                ' −1.5 < 0 flags the factor under the default.
                                If (recentWeightLB - prePregnancyWeightInLB < prePregnancyWeightThreshouldValueLB) Then
                                    riskFactorReceivedCount = True
                                    If ((recentWeightLB - prePregnancyWeightInLB < highPrePregnancyWeightThreshouldValueLB) AndAlso IsRiskFactorReferenceHighRisk(RiskFactorCode132, participant)) Then
                                        isHighRisk = True
                                    End If
                                End If


                            ' From week 14 the baseline can switch from pre-pregnancy weight to
                            ' the second most recent measurement.
                            Case 14 To InfantChildLowerLimit2Month
                                'Get Recent Second One 

                                Dim secondMostRecentAnthropcontact As AnthropContact

                                secondMostRecentAnthropcontact = participant.AnthropContacts.GetSecondMostRecentAnthropcontact()

                                If Not secondMostRecentAnthropcontact Is Nothing Then
                                    ' The earlier measurement replaces the baseline only when it
                                    ' was taken after LMP; otherwise pre-pregnancy weight stays
                                    ' the baseline.
                                    If (secondMostRecentAnthropcontact.MeasurementDate > participant.Pregnancy.LmpStartDate) Then
                                        prePregnancyWeightInLB = secondMostRecentAnthropcontact.WeightPounds + (secondMostRecentAnthropcontact.WeightOunces * 0.0625)
                                    End If
                                End If

                                'Do RiskFactor Thershold part.

                                'Set Values
                                If ((Not RiskFactorLoadedLM Is Nothing AndAlso RiskFactorLoadedLM.Count > 1) AndAlso (RiskFactorLoadedLM(1).FieldValue <> "")) Then
                                    ' Row 1 is used only if the list has at least two rows; the
                                    ' default is −2 lb.
                                    prePregnancyWeightThreshouldValueLB = RiskFactorLoadedLM(1).FieldValue
                                Else
                                    prePregnancyWeightThreshouldValueLB = -2
                                End If

                                If (Not RiskFactorLoadedHM Is Nothing AndAlso RiskFactorLoadedHM.Count > 1) AndAlso (RiskFactorLoadedHM(1).FieldValue <> "") Then
                                    highPrePregnancyWeightThreshouldValueLB = RiskFactorLoadedHM(1).FieldValue
                                Else
                                    highPrePregnancyWeightThreshouldValueLB = -2
                                End If


                                ' Inclusive comparison: 148 lb against a baseline of 150 lb is −2,
                                ' which meets the default −2 and flags the factor.
                                If (recentWeightLB - prePregnancyWeightInLB <= prePregnancyWeightThreshouldValueLB) Then
                                    riskFactorReceivedCount = True
                                    ' High risk needs the change also at or below the "H" row 1
                                    ' value and a high-risk reference for code 132.
                                    If (recentWeightLB - prePregnancyWeightInLB <= highPrePregnancyWeightThreshouldValueLB) AndAlso IsRiskFactorReferenceHighRisk(RiskFactorCode132, participant) Then
                                        isHighRisk = True
                                    End If
                                End If

                            ' Weeks 28 to 42 repeat the previous stage's logic with row 2 of each
                            ' list; weeks above 42 match no case.
                            Case 28 To 42
                                'Get Recent Second One 

                                Dim secondMostRecentAnthropcontact As AnthropContact

                                ' The baseline again comes from the second most recent contact
                                ' when it postdates LMP.
                                secondMostRecentAnthropcontact = participant.AnthropContacts.GetSecondMostRecentAnthropcontact()

                                If Not secondMostRecentAnthropcontact Is Nothing Then
                                    If (secondMostRecentAnthropcontact.MeasurementDate > participant.Pregnancy.LmpStartDate) Then
                                        prePregnancyWeightInLB = secondMostRecentAnthropcontact.WeightPounds + (secondMostRecentAnthropcontact.WeightOunces * 0.0625)
                                    End If
                                End If

                                ' Row 2 requires at least three rows in the list; otherwise the
                                ' default −2 lb applies.
                                If ((Not RiskFactorLoadedLM Is Nothing AndAlso RiskFactorLoadedLM.Count > 2) AndAlso (RiskFactorLoadedLM(2).FieldValue <> "")) Then
                                    prePregnancyWeightThreshouldValueLB = RiskFactorLoadedLM(2).FieldValue
                                Else
                                    prePregnancyWeightThreshouldValueLB = -2
                                End If
                                If (Not RiskFactorLoadedHM Is Nothing AndAlso RiskFactorLoadedHM.Count > 2) AndAlso (RiskFactorLoadedHM(2).FieldValue <> "") Then
                                    highPrePregnancyWeightThreshouldValueLB = RiskFactorLoadedHM(2).FieldValue
                                Else
                                    highPrePregnancyWeightThreshouldValueLB = -2
                                End If

                                ' The same inclusive test as the previous stage, against this
                                ' stage's thresholds.
                                If (recentWeightLB - prePregnancyWeightInLB <= prePregnancyWeightThreshouldValueLB) Then
                                    riskFactorReceivedCount = True
                                    If (recentWeightLB - prePregnancyWeightInLB <= highPrePregnancyWeightThreshouldValueLB) AndAlso IsRiskFactorReferenceHighRisk(RiskFactorCode132, participant) Then
                                        isHighRisk = True
                                    End If
                                End If
                        End Select

                        ' The factor is added once, for whichever stage matched, with its
                        ' high-risk flag.
                        If riskFactorReceivedCount Then
                            AddRiskFactor(RiskFactorCode132, isHighRisk, participant, "")
                        End If
                    End If
                End If
            End If
        End If

    End Sub

End Class
