' Decides whether a participant should receive certain risk-factor codes, and provides the
' availability checks and risk-list helpers those decisions share. Each Check method first asks
' RiskFactorCanBeSystemAssigned, then reads stored thresholds (the "S" set for assignment and the
' "H" set for high risk) with built-in defaults. It computes a measure such as BMI,
' weight-for-length percentile or birth weight in ounces, and passes the code to AddRiskFactor.
' AddRiskFactor writes into participant.CertificationRiskFactors only when a matching entry exists
' in mRiskFactorReferences. ChildAvailable fills the shared weight fields, so it must run before
' mChildWeightInOunces is read, and the methods that touch the database close the shared DBHelper
' connection in Finally unless a transaction is open.
Imports WIC.Charting
Imports WIC.Utilities

Imports DRALENIA.BPDS.Base

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

    '**********************************************************************
    '* All Risk Factors
    '**********************************************************************

#Region "Risk Factor Algorithms"

    '**********************************************************************
    '* Risk Factor 114 - Overweight Infant
    '* mother's BMI is >= threshold (default 30)
    '* (If infant is <6m of age, mom must be BF)
    '* Open to State local criteria for common thresholds
    '**********************************************************************
    Private Sub CheckForOverWeightInfant(ByVal participant As Participant)


        ' The only handler rethrows, so the Try exists for its Finally, which closes the DBHelper
        ' connection after GetParticipant, GetPostpartum and DBHelper.Load unless a transaction is
        ' in progress.
        Try
            Dim postPartumId, monthsPP, monthsStart As Integer
            Dim highRisk As Boolean
            Dim riskFactorThreshold As RiskFactorThresholds
            Dim fail As Boolean = False
            Dim infant As PostPartumInfant
            Dim bmiStats As CdcStatisticsCalculator.BmiStatistics
            Dim bmiCalc As CdcStatisticsCalculator
            Dim motherNumber, height, weight, age As Double
            Dim pregnancy As Pregnancy = Nothing
            Dim riskfactorThreshold114 As Double
            Dim anthrop As AnthropContact


            If Not RiskFactorCanBeSystemAssigned(RiskFactorCode114, participant) Then
                Exit Sub
            End If

            Dim mother As Participant = New Participant
            'Need to get mother's PostpartumId to get correct infant
            If participant.Child.MotherStateWicId = "" Then
                Exit Sub
            End If

            mother = GetParticipant(participant.Child.MotherStateWicId)

            If mother Is Nothing Then
                Exit Sub
            End If

            ' Zero means "unknown" for weight and height; every BMI path below is skipped while
            ' weight stays 0.
            weight = 0
            height = 0
            If Not mother.Postpartum Is Nothing Then
                If mother.PostPartumInfants.Count > 0 Then
                    ' Finds the mother's postpartum record for this infant by matching StateWicId;
                    ' postPartumId stays 0 when nothing matches, which ends the check just below.
                    For Each infant In mother.PostPartumInfants
                        If infant.StateWicId = participant.StateWicId Then
                            postPartumId = infant.PostPartumId
                            Exit For
                        End If
                    Next
                End If
            End If

            Dim pp As Postpartum
            If Not (postPartumId > 0) Then
                Exit Sub
            Else
                pp = GetPostpartum(postPartumId)
                If pp Is Nothing Then
                    Exit Sub
                End If
            End If

            pregnancy = New Pregnancy
            pregnancy.PregnancyId = pp.PregnancyId
            DBHelper.Load(pregnancy)
            If pregnancy Is Nothing Then
                Exit Sub
            End If

            ' Pre-pregnancy weight is the delivery weight minus the weight gained, e.g. 182 lb at
            ' delivery with 30 lb gained gives 152. Without a gain figure the delivery weight is
            ' used as is, and without a delivery weight the pregnancy's PrePregnancyWeight is
            ' used, else 0.
            If Not pp Is Nothing Then
                If IsNumeric(pp.WeightAtDelivery) Then
                    If IsNumeric(pp.WeightGained) Then
                        weight = pp.WeightAtDelivery - pp.WeightGained
                    Else
                        weight = pp.WeightAtDelivery
                    End If
                Else
                    If Not pregnancy Is Nothing Then
                        If IsNumeric(pregnancy.PrePregnancyWeight) Then
                            weight = pregnancy.PrePregnancyWeight
                        Else
                            weight = 0
                        End If
                    End If
                End If
            Else
                If Not pregnancy Is Nothing Then
                    If IsNumeric(pregnancy.PrePregnancyWeight) Then
                        weight = pregnancy.PrePregnancyWeight
                    Else
                        weight = 0
                    End If
                End If
            End If


            ' When the business rule hides pre-pregnancy height, height comes from the mother's
            ' most recent measurement as inches plus eighths, e.g. 64 in and 4 eighths gives 64.5.
            ' Otherwise the recorded pre-pregnancy height is used, else 0.
            If WIC.LocalCache.BusinessRules.IsHidePrePregnancyHeight = True AndAlso Not mother.AnthropContacts Is Nothing AndAlso Not mother.AnthropContacts.GetRecentAnthropcontact Is Nothing Then
                anthrop = mother.AnthropContacts.GetRecentAnthropcontact
                height = anthrop.LengthInches + anthrop.LengthEighths * 0.125
            ElseIf pregnancy.PrePregnancyHeight <> "" Then
                height = pregnancy.PrePregnancyHeight
            Else
                height = 0
            End If


            bmiCalc = New CdcStatisticsCalculator
            ' Whole months since delivery; the value picks between the two BMI paths below, split
            ' at 6 months.
            monthsPP = Common.Utilities.MonthDiff(pp.ActualDeliveryDate, Date.Today)

            riskfactorThreshold114 = 0

            'Determine if Risk Factor is high risk with common Risk Factor Logic
            highRisk = IsRiskFactorReferenceHighRisk(RiskFactorCode114, participant)

            'Get the risk factor threshold
            riskFactorThreshold = GetRiskFactorThresholds(RiskFactorCode114, participant, "S")
            ' The first threshold row's FieldValue is the BMI cutoff; a missing collection, an
            ' empty one or a blank value falls back to 30.
            If Not riskFactorThreshold Is Nothing AndAlso riskFactorThreshold.Count > 0 AndAlso riskFactorThreshold(0).FieldValue <> "" Then
                riskfactorThreshold114 = riskFactorThreshold(0).FieldValue
            Else
                'CPA 30 is the default threshold value for the RK factor. in case of no threshold value defined
                riskfactorThreshold114 = 30
            End If

            'Is infant under 6 months or is mom not breastfeeding?
            If monthsPP < 6 Or mother.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding Then
                'is there a weight for mom?
                If weight > 0 Then
                    'is there a height for mom?
                    If height > 0 Then
                        'get cm for mom's height
                        motherNumber = CdcStatisticsCalculator.InchesToCm(height, False)
                    Else
                        'get cm for mom's height
                        If mother.AnthropContacts.Count > 0 Then
                            ' This height fallback uses the first item of AnthropContacts in
                            ' whatever order that collection holds. With no measurements at all
                            ' the whole check ends here, so the first-trimester pass further down
                            ' is not reached either.
                            motherNumber = CdcStatisticsCalculator.InchesToCm(mother.AnthropContacts.Item(0).LengthInches + mother.AnthropContacts.Item(0).LengthEighths * 0.125, False)
                        Else
                            Exit Sub
                        End If

                    End If

                    'get kg for mom's weight
                    Dim kgValue As Double = CdcStatisticsCalculator.LbsToKg(weight, False)

                    'calculate mom's age by months
                    age = Common.Utilities.GetAgeInMonths(participant.Child.MotherDateOfBirth, Date.Today)
                    ' First path, at the mother's current age: BMI is compared after rounding to
                    ' one decimal, so 29.96 becomes 30.0 and meets the default cutoff. A
                    ' breastfeeding mother qualifies only while the infant is under 6 months, a
                    ' non-breastfeeding mother at any infant age, and any other status sets
                    ' nothing.
                    bmiStats = bmiCalc.GetBmiStatistics(age, CdcStatisticsCalculator.GenderTypeEnum.Female, motherNumber, kgValue)
                    'case = F04-34
                    If Math.Round(bmiStats.Bmi, 1) >= riskfactorThreshold114 AndAlso monthsPP < 6 AndAlso mother.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Then
                        fail = True
                        'case = F02-2101
                    ElseIf Math.Round(bmiStats.Bmi, 1) >= riskfactorThreshold114 AndAlso mother.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding Then
                        fail = True
                    End If
                End If
            End If


            ' Second path, breastfeeding at 6 months or more: the same BMI test, but age is taken
            ' at the estimated pregnancy start, monthsPP + 9 months before today; e.g. 8 months
            ' postpartum puts it 17 months back.
            If monthsPP >= 6 AndAlso mother.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Then
                'find out when mom was believed to be pregnant
                monthsStart = monthsPP + 9

                If weight > 0 Then
                    'is there a height for mom?
                    If height > 0 Then
                        'get cm for mom's height
                        motherNumber = CdcStatisticsCalculator.InchesToCm(height, False)
                    Else
                        'get cm for mom's height
                        If mother.AnthropContacts.Count > 0 Then
                            motherNumber = CdcStatisticsCalculator.InchesToCm(mother.AnthropContacts.Item(0).LengthInches + mother.AnthropContacts.Item(0).LengthEighths * 0.125, False)
                        Else
                            Exit Sub
                        End If

                    End If

                    'get kg for mom's weight
                    Dim kgValue As Double = CdcStatisticsCalculator.LbsToKg(weight, False)
                    'calculate mom's age by months when pregnancy was believed to start
                    age = Common.Utilities.GetAgeInMonths(participant.Child.MotherDateOfBirth, DateAdd(DateInterval.Month, -monthsStart, Date.Today))
                    bmiStats = bmiCalc.GetBmiStatistics(age, CdcStatisticsCalculator.GenderTypeEnum.Female, motherNumber, kgValue)
                    ' No status test is repeated here because the enclosing condition already
                    ' requires breastfeeding.
                    If Math.Round(bmiStats.Bmi, 1) >= riskfactorThreshold114 Then
                        fail = True
                    End If
                End If
            End If


            ' Third pass, independent of the two above: any measurement from the
            ' last-menstrual-period start through 91 days later can set fail by itself.
            Dim pregnancyStartDate As Date = Nothing
            Dim ninetyOneDaysPastPregnancyStart As Date
            Dim ninetyOneDaysPastPregnancyStartMinusNine As Date

            ' The postpartum record's LmpStartDate wins over the pregnancy's. Comparing with
            ' Nothing rejects the default Date value, so an unset date skips the whole pass.
            If Not pp Is Nothing AndAlso IsDate(pp.LmpStartDate) AndAlso DateTime.Compare(pp.LmpStartDate, Nothing) <> 0 Then
                pregnancyStartDate = pp.LmpStartDate
            ElseIf IsDate(pregnancy.LmpStartDate) AndAlso DateTime.Compare(pregnancy.LmpStartDate, Nothing) <> 0 Then
                pregnancyStartDate = pregnancy.LmpStartDate
            End If

            If IsDate(pregnancyStartDate) AndAlso DateTime.Compare(pregnancyStartDate, Nothing) <> 0 Then
                ninetyOneDaysPastPregnancyStartMinusNine = pregnancyStartDate
                ninetyOneDaysPastPregnancyStart = DateAdd(DateInterval.Day, 91, ninetyOneDaysPastPregnancyStartMinusNine)

                For Each anthrop In mother.AnthropContacts
                    ' Measurements with zero pounds or zero inches are ignored. The window
                    ' includes both end days, and the first qualifying BMI ends the loop.
                    If anthrop.WeightPounds <> 0 AndAlso anthrop.LengthInches <> 0 Then
                        If (DateTime.Compare(anthrop.MeasurementDate, ninetyOneDaysPastPregnancyStartMinusNine) >= 0) AndAlso (DateTime.Compare(anthrop.MeasurementDate, ninetyOneDaysPastPregnancyStart) <= 0) Then
                            'get cm for mom's height
                            motherNumber = CdcStatisticsCalculator.InchesToCm(anthrop.LengthInches + anthrop.LengthEighths * 0.125, False)

                            'get kg for mom's weight
                            Dim kgValue As Double = CdcStatisticsCalculator.LbsToKg(Val(anthrop.WeightPounds + (anthrop.WeightOunces * 0.0625)), False)

                            'calculate mom's age by months at the measurement
                            age = Common.Utilities.GetAgeInMonths(participant.Child.MotherDateOfBirth, anthrop.MeasurementDate)
                            bmiStats = bmiCalc.GetBmiStatistics(age, CdcStatisticsCalculator.GenderTypeEnum.Female, motherNumber, kgValue)

                            If Math.Round(bmiStats.Bmi, 1) >= riskfactorThreshold114 Then
                                fail = True
                                Exit For
                            End If
                        End If
                    End If
                Next
            End If


            ' A fail from any of the three passes assigns 114 once, with high risk taken from the
            ' reference lookup.
            If fail Then
                AddRiskFactor(RiskFactorCode114, highRisk, participant)
            End If

            mother = Nothing

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

    End Sub

    '**********************************************************************
    '* Risk Factor 115 - Overweight for Length
    '*  Applicant is < 24 months old
    '*  Applicant BMI >= 97.7% for ht/Wt
    '*  Assigned at Initial Determination/Recertification
    '**********************************************************************
    Private Sub CheckForOverWeightForLength(ByVal participant As Participant)

        ' The guards run in order: no member ends first. AnthropContactAvailable with 60 then
        ' accepts only a most-recent measurement dated no earlier than 60 days before
        ' certification start.
        If Not IsMemberAvailable(participant) Then
            Exit Sub
        ElseIf Not RiskFactorCanBeSystemAssigned(RiskFactorCode115, participant) Then
            Exit Sub
        ElseIf Not AnthropContactAvailable(participant, 60) Then
            Exit Sub
        End If
        Dim highRange As Double = 0
        Dim riskFactorThresholds As RiskFactorThresholds
        Dim highRisk As Boolean = IsRiskFactorReferenceHighRisk(RiskFactorCode115, participant)
        Dim whoStats As New WhoStatisticsCalculator
        Dim cutoffAge As Double = 0
        Dim weightForHeightNum As Double = 0
        Dim ageinmonths As Single

        Dim view As DataSet
        Dim version As String
        ' aVersion becomes the creation date of the database version row for "2.16.00", and
        ' measurements dated before it never qualify. With no such row the default date in year
        ' 9999 keeps every measurement out.
        Dim aVersion As Date = New Date(9999, TwelveMonths, 31)
        version = "2.16.00"
        view = New DataSet
        Dim s As New WIC.Utilities.SystemManager
        view = s.GetDatabaseVersionTable(version)
        If view.Tables(0).Rows.Count > 0 Then
            aVersion = CType(view.Tables(0).Rows(0).Item("CreateDttm"), Date)
        End If

        Dim recentContact = participant.AnthropContacts.GetRecentAnthropcontact()
        ageinmonths = Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, recentContact.MeasurementDate)
        ' All three must hold: under 24 months at the measurement date, measured on or after
        ' aVersion, and measured lying down.
        If (ageinmonths < 24 And DateTime.Compare(recentContact.MeasurementDate, aVersion.Date) >= 0 AndAlso recentContact.WasRecumbent = True) Then
            'date
            Dim heightinCm As Double
            Dim weightinKg As Double
            Dim stats As WhoStatisticsCalculator.AnthropStatistics

            ' Length is inches plus eighths, and weight is pounds plus ounces times 0.0625, e.g.
            ' 10 lb 8 oz is 10.5 lb.
            heightinCm = WhoStatisticsCalculator.InchesToCm(recentContact.LengthInches + (recentContact.LengthEighths * 0.125))
            weightinKg = WhoStatisticsCalculator.LbsToKg(recentContact.WeightPounds + (recentContact.WeightOunces * 0.0625))

            stats = whoStats.GetStatistics(ageinmonths, GetGenderType(participant), heightinCm, weightinKg).AnthropStatistics
            'then get risk factor threshold calc 
            riskFactorThresholds = GetRiskFactorThresholds(RiskFactorCode115, participant, "S")
            ' cutoffAge holds a weight-for-length percentile taken from the "S" WHOFieldValue,
            ' defaulting to 97.7.
            If Not riskFactorThresholds Is Nothing AndAlso riskFactorThresholds.Count > 0 AndAlso riskFactorThresholds(0).WHOFieldValue <> "" Then
                cutoffAge = riskFactorThresholds(0).WHOFieldValue
            Else 'take default value
                cutoffAge = 97.7
            End If

            'then high risk range
            'defect 87, 3532
            riskFactorThresholds = GetRiskFactorThresholds(RiskFactorCode115, participant, "H")
            ' The high-risk percentile comes from the "H" set and also defaults to 97.7.
            If Not riskFactorThresholds Is Nothing AndAlso riskFactorThresholds.Count > 0 AndAlso riskFactorThresholds(0).WHOFieldValue <> "" Then
                highRange = riskFactorThresholds(0).WHOFieldValue
            Else 'take default value
                highRange = 97.7
            End If

            weightForHeightNum = Math.Round(stats.WeightForHeightPercent, 2)

            ' The percentile is rounded to two decimals first. With the defaults, 98.12 is
            ' assigned, and it is high risk only if the reference also marks 115 high risk; with
            ' an "H" value of 99 it is assigned as not high risk.
            If weightForHeightNum >= cutoffAge Then
                If weightForHeightNum >= highRange AndAlso highRisk <> False Then
                    highRisk = True
                Else
                    highRisk = False
                End If
                AddRiskFactor(RiskFactorCode115, highRisk, participant)
            End If
        End If


    End Sub

    '**********************************************************************
    '* Risk Factor 332 - Closely spaced pregnancies
    '* Risk factor already assigned on a certification of this pregnancy
    '**********************************************************************
    Private Sub CheckForCloselySpacedPregnanciesInPreviousPregnancy(ByVal participant As Participant)

        Try

            ' PregnancyAvailable requires a pregnancy record with no broken rules.
            If RiskFactorCanBeSystemAssigned(RiskFactorCode332, participant) AndAlso PregnancyAvailable(participant) Then
                'CA Ticket 6326
                Dim risk332 As Integer
                ' Counts 332 rows on any certification linked through CertContact to this
                ' pregnancy; a nonzero count assigns 332 to the current certification as well.
                Dim sqlStatement As String = "select count(*) from RiskFactor where riskfactorid = '" & RiskFactorCode332 & "' and certificationId in (select CertificationID from CertContact Where PregnancyID = " & participant.Pregnancy.PregnancyId & ")"
                risk332 = DBHelper.ExecuteScalar(sqlStatement)
                If risk332 > 0 Then
                    Dim highrisk332 As Boolean
                    highrisk332 = IsRiskFactorReferenceHighRisk(RiskFactorCode332, participant)
                    'case = F02.1810
                    AddRiskFactor(RiskFactorCode332, highrisk332, participant)
                End If
            End If


        Finally
            ' The connection is closed whether or not the query succeeds, unless a transaction
            ' holds it open.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns Recumbent only when a most recent measurement exists and was taken lying down; no
    ''' measurement at all gives Standing.
    ''' </summary>
    Private Function GetMeasurementPosition(ByVal participant As Participant) As CdcStatisticsCalculator.MeasurementStyleEnum

        If Not participant.AnthropContacts.GetRecentAnthropcontact Is Nothing Then
            If participant.AnthropContacts.GetRecentAnthropcontact.WasRecumbent Then
                Return CdcStatisticsCalculator.MeasurementStyleEnum.Recumbent
            End If
        End If

        Return CdcStatisticsCalculator.MeasurementStyleEnum.Standing

    End Function

    '**********************************************************************
    '* Risk Factor 141 - Low Birth Weight Infant
    '**********************************************************************
    Private Sub CheckForLowBirthWeight(ByVal participant As Participant)


        '18387 - Adding scenario b as a part of this defect
        Dim SbR As Boolean = False
        Dim highRiskForSbR As Boolean = False

        ' Part one, factor 141 on the child: under 24 months today, assignable, and a child record
        ' present. ChildAvailable runs last in this chain and fills mChildWeightInOunces, which is
        ' read below.
        If Not MoreThanTwoYearsOld(participant) AndAlso RiskFactorCanBeSystemAssigned(RiskFactorCode141, participant) AndAlso ChildAvailable(participant) Then
            Dim lowRange, highRange As Double
            Dim riskFactorThresholds As RiskFactorThresholds
            Dim highRisk As Boolean

            lowRange = 0
            highRange = 0
            riskFactorThresholds = GetRiskFactorThresholds(RiskFactorCode141, participant, "S")
            If Not riskFactorThresholds Is Nothing AndAlso riskFactorThresholds.Count > 0 AndAlso riskFactorThresholds(0).FieldValue <> "" Then
                ' Threshold rows hold pounds in row 0 and ounces in row 1, converted to total
                ' ounces. The defaults are 5 lb 8 oz = 88 oz for assignment and 3 lb 5 oz = 53 oz
                ' for high risk.
                lowRange = (riskFactorThresholds(0).FieldValue * 16) + riskFactorThresholds(1).FieldValue
            Else
                lowRange = (5 * 16) + 8
            End If

            riskFactorThresholds = GetRiskFactorThresholds(RiskFactorCode141, participant, "H")
            If Not riskFactorThresholds Is Nothing AndAlso riskFactorThresholds.Count > 0 AndAlso riskFactorThresholds(0).FieldValue <> "" Then
                highRange = (riskFactorThresholds(0).FieldValue * 16) + riskFactorThresholds(1).FieldValue
            Else
                highRange = (3 * 16) + 5
            End If

            ' Weight must be positive and at or below the assignment limit; e.g. 76 oz (4 lb 12
            ' oz) qualifies, but it is high risk only at 53 oz or less with a high-risk reference.
            If mChildWeightInOunces <= lowRange And mChildWeightInOunces > 0 Then
                SbR = True
                highRiskForSbR = False

                ' highRiskForSbR is set only inside this loop, so with no certifications the
                ' factor is added as not high risk.
                If Not participant.Certifications Is Nothing Then
                    For Each thiscert As Certification In participant.Certifications

                        If Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, participant.Certification.StartDate) <= 24 Then
                            highRisk = IsRiskFactorReferenceHighRisk(RiskFactorCode141, participant)
                            If mChildWeightInOunces <= highRange And highRisk = True Then
                                highRiskForSbR = True
                            End If

                        End If

                    Next
                End If
            End If
        End If

        If SbR = True Then
            AddRiskFactor(RiskFactorCode141, highRiskForSbR, participant)
        End If


        ' Below is a new part added for scenario b
        SbR = False
        ' Part two runs whether or not part one did. It decides factor 312 on the mother from the
        ' same child weight, using a fixed 88 oz limit.
        highRiskForSbR = False

        Dim motherOfChild As Participant
        motherOfChild = GetMotherOfChild(participant.StateWicId)

        ' Needs a mother record with a StateWicId and a child record naming a mother.
        If Not motherOfChild.StateWicId Is Nothing Then
            If participant.Child.MotherStateWicId <> "" Then
                Dim lowRange As Double

                If Not MoreThanTwoYearsOld(participant) AndAlso RiskFactorCanBeSystemAssigned(RiskFactorCode312, motherOfChild) AndAlso ChildAvailable(participant) Then
                    lowRange = (5 * 16) + 8

                    If mChildWeightInOunces <= lowRange And mChildWeightInOunces > 0 Then
                        SbR = True
                        highRiskForSbR = IsRiskFactorReferenceHighRisk(RiskFactorCode312, participant)
                    End If

                    Dim RiskFactorCodeFilter As New DRALENIA.BPDS.DataAccess.Filters
                    RiskFactorCodeFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("RiskFactorCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, RiskFactorCode312), DRALENIA.BPDS.DataAccess.ComparerType.And)

                    ' SaveRiskFactors is called for the mother only when the weight result and her
                    ' current 312 state disagree: she qualifies but lacks 312, or she holds it but
                    ' no longer qualifies. mRiskFactorReferences is then reloaded for the child's
                    ' certification status and birth date, the list AddRiskFactor consults.
                    If SbR = True Then
                        If Not motherOfChild.CertificationRiskFactors Is Nothing Then

                            If Not motherOfChild.CertificationRiskFactors.Contains(RiskFactorCodeFilter) Then
                                SaveRiskFactors(motherOfChild)
                                mRiskFactorReferences = GetRiskFactorReferences(participant.Certification.WicStatusCode, String.Empty, String.Empty, participant.Member.DateOfBirth)
                            End If

                        End If
                    Else
                        If Not motherOfChild.CertificationRiskFactors Is Nothing Then

                            If motherOfChild.CertificationRiskFactors.Contains(RiskFactorCodeFilter) Then
                                SaveRiskFactors(motherOfChild)
                                mRiskFactorReferences = GetRiskFactorReferences(participant.Certification.WicStatusCode, String.Empty, String.Empty, participant.Member.DateOfBirth)
                            End If

                        End If
                    End If

                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' True at 24 or more whole months as of today. With no member or an unset birth date it
    ''' returns Nothing, which is False for a Boolean.
    ''' </summary>
    Private Function MoreThanTwoYearsOld(ByVal participant As Participant) As Boolean

        If IsMemberAvailable(participant) AndAlso participant.Member.DateOfBirth <> Nothing Then

            Dim AgeInMonths As Double = Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, Date.Today)

            If AgeInMonths >= 24 Then
                Return True
            Else
                Return False
            End If


        End If
        Return Nothing

    End Function

    ''' <summary>
    ''' Besides answering whether a child record exists, this fills the shared weight fields that
    ''' the low-birth-weight checks read.
    ''' </summary>
    Private Function ChildAvailable(ByVal participant As Participant) As Boolean

        If Not participant.Child Is Nothing Then
            'Is there weight in ounces
            If participant.Child.WeightOunces.ToString() <> "" Then
                ' A zero or blank value leaves mWeightOunces and mWeightPounds as they were from
                ' earlier calls.
                If Val(participant.Child.WeightOunces) <> 0 Then
                    mWeightOunces = participant.Child.WeightOunces
                End If
            End If

            'Is there weight in pounds
            If participant.Child.WeightPounds.ToString() <> "" Then
                If Val(participant.Child.WeightPounds) <> 0 Then
                    mWeightPounds = participant.Child.WeightPounds
                End If
            End If

            ' E.g. 5 lb 8 oz gives 88 ounces and 5.5 pounds.
            mChildWeightInOunces = (mWeightPounds * 16) + mWeightOunces
            mChildWeightInPounds = mWeightPounds + (mWeightOunces / 16)
            'Processed by mom
            Return True
        Else
            Return False
        End If

    End Function

    Private Function PostpartumInfoAvailable(ByVal participant As Participant) As Boolean

        If participant.Postpartum Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    Private Function AnthropContactAvailable(ByVal participant As Participant, Optional ByVal DaysBeforeStartOfCertToAllow As Integer = 0) As Boolean

        If Not participant.AnthropContacts Is Nothing Then
            ' True when the most recent measurement is on or after certification start minus the
            ' allowed days. Every other path, including Return Nothing, yields False.
            If Not participant.AnthropContacts.GetRecentAnthropcontact Is Nothing AndAlso participant.AnthropContacts.GetRecentAnthropcontact.MeasurementDate >= DateAdd(DateInterval.Day, -1 * DaysBeforeStartOfCertToAllow, participant.Certification.StartDate) Then
                Return True
            End If
        Else
            Return Nothing
        End If

    End Function

    Private Function BloodworkAvailable(ByVal participant As Participant) As Boolean

        If Not participant.BloodworkItems Is Nothing Then
            ' Counts only when MostRecent finds bloodwork for the certification start date;
            ' otherwise the function falls through to False.
            If Not participant.BloodworkItems.MostRecent(participant.Certification.StartDate) Is Nothing Then
                Return True
            End If
        Else
            Return Nothing
        End If

    End Function

    Private Function PregnancyAvailable(ByVal participant As Participant) As Boolean

        If Not participant.Pregnancy Is Nothing Then
            ' A pregnancy with any broken rule is treated as unavailable.
            If participant.Pregnancy.BrokenRules.Count = 0 Then
                Return True
            End If
        Else
            Return Nothing
        End If

    End Function

    Private Function PostpartumInfantInfoAvailable(ByVal participant As Participant) As Boolean

        ' Needs at least one infant; otherwise the function ends with its default False.
        If Not participant.PostPartumInfants Is Nothing AndAlso participant.PostPartumInfants.Count > 0 Then
            Return True
        End If

    End Function

    Private Function IsMemberAvailable(ByVal participant As Participant) As Boolean

        If participant.Member Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Adds riskFactorId only if the certification lacks it; otherwise it only updates the existing
    ''' entry's high-risk flag.
    ''' </summary>
    Private Sub AddRiskFactor(ByVal riskFactorId As String, ByVal highRisk As Boolean, ByVal participant As Participant, Optional ByVal AgeCategoryId As String = "")
        Dim RiskFactorCodeFilter As New DRALENIA.BPDS.DataAccess.Filters
        RiskFactorCodeFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("RiskFactorCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, riskFactorId), DRALENIA.BPDS.DataAccess.ComparerType.And)
        If Not participant.CertificationRiskFactors.Contains(RiskFactorCodeFilter) Then
            If AgeCategoryId.Trim().Length = 0 Then
                ' A blank age category is derived from the member's status and birth date, and it
                ' must then match a reference entry together with the code and status.
                AgeCategoryId = WebReferenceData.AgeCategories.GetAgeCategoryID(participant.Member.WicStatusCode, participant.Member.DateOfBirth)
            End If

            RiskFactorCodeFilter = Nothing
            RiskFactorCodeFilter = New DRALENIA.BPDS.DataAccess.Filters
            RiskFactorCodeFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("RiskFactorCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, riskFactorId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            RiskFactorCodeFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, participant.Member.WicStatusCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
            RiskFactorCodeFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AgeCategoryCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, AgeCategoryId), DRALENIA.BPDS.DataAccess.ComparerType.And)

            ' Without a reference for this code, status and age category, nothing is added.
            If mRiskFactorReferences.Contains(RiskFactorCodeFilter) Then
                RiskFactorCodeFilter = Nothing

                'bfc = 12253, 12003 Saving amount bf
                Dim R As New RiskFactor
                Dim maxAmountBF, secondHighestBFAmount As String
                R.RiskFactorCode = riskFactorId
                R.WicStatusCode = participant.Certification.WicStatusCode
                R.CertificationId = participant.Certification.CertificationId
                R.IsHighRisk = highRisk
                ' State marks the entry as system assigned, which
                ' RemoveRiskFactorOnlyIfItWasSystemAssigned relies on.
                R.AssignmentMethod = State
                R.AgeCategoryId = AgeCategoryId
                ' The highest and second-highest breastfeeding amounts across all infants are
                ' stored on the entry and also decide, through IsRiskFactorActive, whether it is
                ' added.
                maxAmountBF = participant.GetMaximumBreastfeedingAmountOfAllInfants()
                secondHighestBFAmount = participant.GetSecondHighestBreastfeedingAmountOfAllInfants()
                R.AmountBreastfeeding = maxAmountBF
                R.AmountBreastfeeding2 = secondHighestBFAmount
                If WebReferenceData.RiskFactorReferences.IsRiskFactorActive(riskFactorId, participant.Member.WicStatusCode, AgeCategoryId, maxAmountBF, secondHighestBFAmount) Then
                    participant.CertificationRiskFactors.Add(R)
                End If
            End If
        Else
            ' Existing entry: the first match has IsHighRisk overwritten whatever its
            ' AssignmentMethod.
            RiskFactorCodeFilter = New DRALENIA.BPDS.DataAccess.Filters
            RiskFactorCodeFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("RiskFactorCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, riskFactorId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            Dim risk As RiskFactor
            Dim risks As New RiskFactors
            risks = participant.CertificationRiskFactors.Search(RiskFactorCodeFilter)
            If Not risks Is Nothing AndAlso risks.Count > 0 Then
                risk = risks(0)
                risk.IsHighRisk = highRisk
            End If
        End If

        RiskFactorCodeFilter = Nothing

    End Sub

    Private Function WomanInfoAvailable(ByVal participant As Participant) As Boolean

        If Not participant.Woman Is Nothing Then
            Return True
        Else
            Return Nothing
        End If

    End Function

    Private Function DietIntakeAvailable(ByVal participant As Participant) As Boolean

        If Not participant.DietIntakes Is Nothing Then
            If Not participant.DietIntakes.MostRecent Is Nothing Then
                ' Only a diet intake dated on or after certification start counts; otherwise the
                ' result is False.
                If participant.DietIntakes.MostRecent.ContactDate >= participant.Certification.StartDate Then
                    Return True
                End If
            End If
        Else
            Return Nothing
        End If

    End Function

    Private Function HouseholdAvailable(ByVal participant As Participant) As Boolean

        If participant.Household Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub RemoveRiskfactor(ByVal codeToRemove As String, ByVal participant As Participant)

        Dim i As Integer = 0

        If Not participant.CertificationRiskFactors Is Nothing Then
            ' Deletes by position, only the first entry with the code; the loop ends right after
            ' Delete, so the enumeration does not continue over the changed collection.
            For Each risk As RiskFactor In participant.CertificationRiskFactors
                If risk.RiskFactorCode = (codeToRemove) Then
                    participant.CertificationRiskFactors.Delete(i)
                    Exit Sub
                End If
                i += 1
            Next
        End If

    End Sub


    Private Sub RemoveRiskFactorOnlyIfItWasSystemAssigned(ByVal codeToRemove As String, ByVal participant As Participant)

        Dim i As Integer = 0

        If Not participant.CertificationRiskFactors Is Nothing Then
            For Each risk As RiskFactor In participant.CertificationRiskFactors
                ' Same as RemoveRiskfactor, but only entries with AssignmentMethod State are
                ' eligible, so other entries with the code stay.
                If risk.RiskFactorCode = codeToRemove And risk.AssignmentMethod = State Then
                    participant.CertificationRiskFactors.Delete(i)
                    Exit Sub
                End If
                i += 1
            Next
        End If

    End Sub

    Private Function GetIntrauterineWeight(ByVal weeksOfGestation As Integer) As IntrauterineWeight
        Dim filter As New DRALENIA.BPDS.DataAccess.Filters
        Dim IW As New IntrauterineWeight
        Dim IWCollection As New IntrauterineWeights
        Dim tempIWs As New IntrauterineWeights
        Dim ALRD As New WIC.LocalCache.LocalReferenceData

        ' Loads the whole intrauterine weight table from the local cache and then filters it to
        ' the requested week of gestation.
        ALRD.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.IntrauterineWeights, WIC.Participant.Mapping.IntrauterineWeightMapping.GetMappings, IWCollection, Nothing)
        filter.Add(New DRALENIA.BPDS.DataAccess.Filter("WeeksOfGestation", DRALENIA.BPDS.DataAccess.OperatorType.Equal, weeksOfGestation), DRALENIA.BPDS.DataAccess.ComparerType.And)
        tempIWs = IWCollection.Search(filter)
        IWCollection = Nothing

        ' The first match is returned; with no match a fresh IntrauterineWeight comes back, never
        ' Nothing.
        If Not tempIWs Is Nothing Then
            If tempIWs.Count > 0 Then
                IW = CType(tempIWs(0), WIC.Participant.IntrauterineWeight)
            End If
        End If

        If IW Is Nothing Then
            IW = New IntrauterineWeight
        End If

        Return IW

    End Function

    Private Function GetLengthWeightAges(ByVal type As Integer) As WIC.Charting.LengthWeightAges
        Dim filter As New DRALENIA.BPDS.DataAccess.Filters
        Dim LengthWeightAge As New LengthWeightAges
        Dim LengthWeightAges As New LengthWeightAges
        Dim ALRD As New WIC.LocalCache.LocalReferenceData

        ' Returns every cached LengthWeightAge row whose Type equals the argument, as a new
        ' collection from Search.
        filter.Add(New DRALENIA.BPDS.DataAccess.Filter("Type", DRALENIA.BPDS.DataAccess.OperatorType.Equal, type), DRALENIA.BPDS.DataAccess.ComparerType.And)
        ALRD.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.LengthWeightAges, WIC.Charting.Mapping.LengthWeightAgeMapping.GetMappings(), LengthWeightAges, Nothing)
        LengthWeightAge = LengthWeightAges.Search(filter)
        Return LengthWeightAge
    End Function
#End Region


End Class
