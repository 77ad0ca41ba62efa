' Evaluates a participant's postpartum, pregnancy and infant records and adds nutritional risk
' factors through the shared AddRiskFactor helper. Most checks follow one pattern: confirm that
' the risk factor may be system-assigned, compute a measure such as birth weight, BMI, weight
' gain, days of gestation or breastfeeding frequency, and compare it with configured standard
' ("S") and high-risk ("H") thresholds, falling back to hard-coded defaults when none are
' configured. A factor is flagged high risk only when the stricter limit is also crossed and
' IsRiskFactorReferenceHighRisk agrees. AddRiskFactorsForInfant sets the class field mAgeInMonths
' and then runs the infant checks in a fixed order. The weight-gain check can also load linked
' infants, save a risk factor onto their certifications, and temporarily replace the class field
' mRiskFactorReferences.
#Region "Imports"

Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.CaseloadMgmt

#End Region

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Class Variables"

#End Region

#Region "Constants"

#End Region

#Region "Private Methods"


#Region "CheckForLowBirthWtPostpartum612"

    ''' <summary>
    ''' Adds 312 when the postpartum record says the woman had a low-birth-weight baby, or when at
    ''' least one listed infant qualifies by weight. The high-risk flag comes only from the
    ''' reference, with no second weight limit.
    ''' </summary>
    Private Sub CheckForLowBirthWtPostpartum(ByVal currentParticipant As Participant)

        'Risk Factor: Low birth weight/small body mass: '312
        Dim isHighRisk As Boolean
        ' Set on the first qualifying infant. The loop then exits, so at most one infant is needed
        ' and 312 is added at most once here.
        Dim hasChildInWeightRange As Boolean = False
        If PostpartumInfoAvailable(currentParticipant) Then
            If RiskFactorCanBeSystemAssigned(RiskFactorCode312, currentParticipant) Then
                ' Computed once before the branch so both ways of adding 312 use the same
                ' high-risk flag.
                isHighRisk = IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode312), currentParticipant)

                If currentParticipant.Postpartum.HadLowBirthWeight Then
                    AddRiskFactor(RiskFactorCode312, isHighRisk, currentParticipant, "")
                Else
                    For Each infant As PostPartumInfant In currentParticipant.PostPartumInfants
                        ' Infants with an empty gender code are skipped entirely.
                        If infant.GenderCode.Length > 0 Then
                            ' Infants whose post-partum visit status is "8" are not counted. Trim
                            ' allows padded codes to match.
                            If infant.StatusPostPartumVisitCode.Trim <> "8" Then
                                ' Converts pounds and ounces to decimal pounds (ounces / 16). For
                                ' example, 5 lb 8 oz = 5.5 qualifies and 5 lb 9 oz = 5.5625 does
                                ' not. A total of 0 is treated as no weight recorded.
                                If (infant.WeightPounds + infant.WeightOunces * 0.0625) <= 5.5 And (infant.WeightPounds + infant.WeightOunces * 0.0625) > 0 Then
                                    hasChildInWeightRange = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next

                    If hasChildInWeightRange Then
                        AddRiskFactor(RiskFactorCode312, isHighRisk, currentParticipant, "")
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region "CheckHighgestWtGainPostpartum126"

    ''' <summary>
    ''' Adds 133 when a postpartum woman gained more than the limit for her pre-pregnancy BMI band.
    ''' Pre-pregnancy weight is delivery weight minus weight gained, and height comes from the most
    ''' recent anthropometric contact. In the BMI-30-and-over band, it also assigns 114 to each
    ''' linked infant under 12 months before evaluating 133 for the mother.
    ''' </summary>
    Private Sub CheckHighgestWtGainPostpartum(ByVal currentParticipant As Participant)

        ' The Finally block closes the shared connection even when a load or save below throws.
        Try
            Dim anthPostPartum As AnthropContact
            Dim cs As WIC.Charting.CdcStatisticsCalculator
            Dim recentHeight As Double
            Dim preBmi As Double
            Dim thresholdGainOver As Double
            Dim isHighRisk As Boolean
            Dim isThresholdNumeric As Single
            Dim setAddRiskFactor As Boolean
            Dim preWeigthInKGsLower As Double


            'Risk Factor: '133' Poor weight gain

            'PrePreg Weight/Weight at delivery 
            'Pre BMI:kg/m2  
            'BMI < 18.5 0 to 40 lbs 
            'BMI from 18.5 to 24.9 0 to 35 lbs 
            'BMI from 25.0 to 29.9 0 to 25 lbs 
            'BMI at least 30.0  0 to 20 lbs 


            If AnthropContactAvailable(currentParticipant, 60) And currentParticipant.Postpartum IsNot Nothing Then

                'Ignore Multi Fetal Gestation
                If currentParticipant.Postpartum.MultiFetalGestation = False Then

                    'ignore if weight at delivery is zero or null
                    If Val(currentParticipant.Postpartum.WeightAtDelivery) > 0 Then

                        ' Only the height of this contact is used here. The weight comes from the
                        ' postpartum record.
                        anthPostPartum = currentParticipant.AnthropContacts.GetRecentAnthropcontact

                        If anthPostPartum IsNot Nothing Then
                            cs = New WIC.Charting.CdcStatisticsCalculator
                            ' Height is whole inches plus eighths (0.125 each), converted to
                            ' centimetres. For example, 64 in and 4 eighths becomes 64.5 in.
                            recentHeight = Charting.CdcStatisticsCalculator.InchesToCm(anthPostPartum.LengthInches + anthPostPartum.LengthEighths * 0.125, False)
                            ' Stays 0 when postpartum info is unavailable or either weight field
                            ' is empty.
                            preWeigthInKGsLower = 0.0

                            If PostpartumInfoAvailable(currentParticipant) Then
                                If currentParticipant.Postpartum.WeightAtDelivery.Length = 0 Or currentParticipant.Postpartum.WeightGained.Length = 0 Then
                                    preWeigthInKGsLower = 0.0 'DEFECT 3430 FIX START-END
                                Else

                                    ' For example, a delivery weight of 170 minus 30 lb gained
                                    ' gives 140 lb, which is converted to kilograms for the BMI
                                    ' call.
                                    preWeigthInKGsLower = WIC.Charting.CdcStatisticsCalculator.LbsToKg(Val(CDbl(currentParticipant.Postpartum.WeightAtDelivery) - CDbl(currentParticipant.Postpartum.WeightGained)), False)
                                End If
                            End If

                            ' BMI comes from age, gender, height in cm and weight in kg. Only its
                            ' Bmi value is kept.
                            preBmi = cs.GetBmiStatistics(GetAge(currentParticipant), GetGenderType(currentParticipant), recentHeight, preWeigthInKGsLower).Bmi

                            ' Band selection and both risk factors are skipped unless a positive
                            ' BMI was produced.
                            If preBmi > 0 Then 'this is valid 

                                setAddRiskFactor = False

                                Dim mLowThresholds As RiskFactorThresholds
                                Dim mHighThresholds As RiskFactorThresholds
                                Dim mulThresholds As Double
                                Dim thresholdValue As Double

                                ' Each threshold list is read by band position: index 0 is BMI
                                ' under 18.5, 1 is under 25, 2 is under 30 and 3 is 30 or more.
                                mLowThresholds = GetRiskFactorThresholds(CInt(RiskFactorCode133), currentParticipant, "S")
                                ' The "H" list holds the higher gain limits used for the high-risk
                                ' flag, indexed the same way as the "S" list.
                                mHighThresholds = GetRiskFactorThresholds(CInt(RiskFactorCode133), currentParticipant, "H")

                                mulThresholds = preBmi

                                ' For example, a pre-pregnancy BMI of 17.9 lands here and uses
                                ' index 0, with a default limit of 40 lb.
                                If mulThresholds < 18.5 Then
                                    ' A configured value is used only if the list exists, has an
                                    ' entry at this index and that entry is non-empty. The text
                                    ' value is converted implicitly to Double.
                                    If mLowThresholds IsNot Nothing AndAlso mLowThresholds.Count > 0 AndAlso mLowThresholds(0).FieldValue <> "" Then
                                        thresholdValue = mLowThresholds(0).FieldValue
                                    Else
                                        thresholdValue = 40.0
                                    End If

                                    If mHighThresholds IsNot Nothing AndAlso mHighThresholds.Count > 0 AndAlso mHighThresholds(0).FieldValue <> "" Then
                                        thresholdGainOver = mHighThresholds(0).FieldValue
                                    Else
                                        thresholdGainOver = 40.0
                                    End If

                                    isThresholdNumeric = thresholdValue
                                    setAddRiskFactor = True
                                ElseIf mulThresholds < 25.0 Then
                                    If mLowThresholds IsNot Nothing AndAlso mLowThresholds.Count > 1 AndAlso mLowThresholds(1).FieldValue <> "" Then
                                        thresholdValue = mLowThresholds(1).FieldValue
                                    Else
                                        thresholdValue = 35.0
                                    End If

                                    If mHighThresholds IsNot Nothing AndAlso mHighThresholds.Count > 1 AndAlso mHighThresholds(1).FieldValue <> "" Then
                                        thresholdGainOver = mHighThresholds(1).FieldValue
                                    Else
                                        thresholdGainOver = 35.0
                                    End If

                                    isThresholdNumeric = thresholdValue
                                    setAddRiskFactor = True
                                ElseIf mulThresholds < 30.0 Then
                                    If mLowThresholds IsNot Nothing AndAlso mLowThresholds.Count > 2 AndAlso mLowThresholds(2).FieldValue <> "" Then
                                        thresholdValue = mLowThresholds(2).FieldValue
                                    Else
                                        thresholdValue = 25.0
                                    End If

                                    If mHighThresholds IsNot Nothing AndAlso mHighThresholds.Count > 2 AndAlso mHighThresholds(2).FieldValue <> "" Then
                                        thresholdGainOver = mHighThresholds(2).FieldValue
                                    Else
                                        thresholdGainOver = 25.0
                                    End If

                                    isThresholdNumeric = thresholdValue
                                    setAddRiskFactor = True
                                Else

                                    ' BMI of 30 or more uses index 3, with a default of 20 lb. For
                                    ' example, a BMI of 31 with no configuration gives a 20 lb
                                    ' limit.
                                    If mLowThresholds IsNot Nothing AndAlso mLowThresholds.Count > 3 AndAlso mLowThresholds(3).FieldValue <> "" Then
                                        thresholdValue = mLowThresholds(3).FieldValue
                                    Else
                                        thresholdValue = 20.0
                                    End If

                                    If mHighThresholds IsNot Nothing AndAlso mHighThresholds.Count > 3 AndAlso mHighThresholds(3).FieldValue <> "" Then
                                        thresholdGainOver = mHighThresholds(3).FieldValue
                                    Else
                                        thresholdGainOver = 20.0
                                    End If

                                    isThresholdNumeric = thresholdValue

                                    ' Only this band also processes 114 for the mother's infants.
                                    ' This work happens whether or not 133 is later assignable.
                                    If Not currentParticipant.PostPartumInfants Is Nothing Then
                                        ' Assignability of 114 is checked against the mother, not
                                        ' against each infant.
                                        If RiskFactorCanBeSystemAssigned(RiskFactorCode114, currentParticipant) Then
                                            For Each infant As PostPartumInfant In currentParticipant.PostPartumInfants

                                                ' Infants without a state WIC id cannot be loaded
                                                ' and are skipped.
                                                If infant.StateWicId <> "" Then

                                                    Dim infantMember As New Member
                                                    infantMember.StateWicId = infant.StateWicId
                                                    ' The member is loaded first to read the date of
                                                    ' birth used in the age test.
                                                    DBHelper.Load(infantMember)

                                                    ' Only infants younger than 12 whole months at
                                                    ' today's date are given 114.
                                                    If WIC.Common.Utilities.GetAgeInMonths(infantMember.DateOfBirth, Date.Today()) < 12 Then

                                                        Dim participantLocal As New Participant

                                                        ' A separate Participant is built for the infant, so
                                                        ' AddRiskFactor writes to the infant's risk list
                                                        ' rather than the mother's.
                                                        participantLocal.Member = GetMember(infantMember.StateWicId)

                                                        ' A pending certification takes precedence over the
                                                        ' current one. With neither, no certification is set
                                                        ' and the infant gets nothing.
                                                        If participantLocal.Member.PendingCertificationId <> 0 Then

                                                            participantLocal.Certification = GetCertification(participantLocal.Member.PendingCertificationId)

                                                        ElseIf participantLocal.Member.CertificationId <> 0 Then
                                                            participantLocal.Certification = GetCertification(participantLocal.Member.CertificationId)
                                                        End If

                                                        If Not participantLocal.Certification Is Nothing Then
                                                            participantLocal.CertificationRiskFactors = GetCertificationRiskFactors(participantLocal.Certification.CertificationId)
                                                        End If

                                                        ' Replaces the class field mRiskFactorReferences
                                                        ' with references for the infant's WIC status and
                                                        ' code 114. This must happen before the high-risk
                                                        ' test and AddRiskFactor below, which run while this
                                                        ' list is in place.
                                                        mRiskFactorReferences = GetRiskFactorReferences(participantLocal.Member.WicStatusCode, RiskFactorCode114, String.Empty, participantLocal.Member.DateOfBirth)

                                                        If Not participantLocal.Certification Is Nothing Then
                                                            If participantLocal.CertificationRiskFactors Is Nothing Then
                                                                ' Gives AddRiskFactor a list to append to when the
                                                                ' infant's certification has no risk factors yet.
                                                                participantLocal.CertificationRiskFactors = New RiskFactors
                                                            End If

                                                            Dim highRisk As Boolean

                                                            ' The high-risk flag is evaluated with the mother's
                                                            ' participant while mRiskFactorReferences holds the
                                                            ' infant's references.
                                                            highRisk = IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode114), currentParticipant)
                                                            AddRiskFactor(RiskFactorCode114, highRisk, participantLocal, "1")
                                                            ' Each infant's risk factors are saved immediately
                                                            ' inside the loop, not batched for all infants.
                                                            DBHelper.Save(participantLocal.CertificationRiskFactors)

                                                        End If

                                                    End If
                                                End If

                                            Next

                                            If Not currentParticipant.Certification Is Nothing Then
                                                ' Reloads mRiskFactorReferences for the mother's
                                                ' status and date of birth, with no risk-factor code
                                                ' filter, so checks after the loop no longer see the
                                                ' infant's list.
                                                mRiskFactorReferences = GetRiskFactorReferences(currentParticipant.Certification.WicStatusCode, String.Empty, String.Empty, currentParticipant.Member.DateOfBirth)
                                            End If
                                        End If
                                    End If
                                End If

                                isHighRisk = False
                                Dim weightGain As Boolean = False


                                ' The comparison is strict, so a gain equal to the limit does not
                                ' count. For example, with a BMI of 22 and a 35 lb limit, a 36 lb
                                ' gain sets weightGain. It is flagged high risk only if the gain
                                ' also exceeds the "H" limit.
                                If currentParticipant.Postpartum.WeightGained > thresholdValue Then 'ok gained  over threshold  
                                    weightGain = True
                                    If currentParticipant.Postpartum.WeightGained > thresholdGainOver AndAlso
                                        IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode133), currentParticipant) Then
                                        isHighRisk = True
                                    End If
                                End If

                                ' Assignability of 133 is checked last, after the infant
                                ' processing above has already run.
                                If RiskFactorCanBeSystemAssigned(RiskFactorCode133, currentParticipant) Then
                                    If weightGain Then
                                        AddRiskFactor(RiskFactorCode133, isHighRisk, currentParticipant, "")
                                    End If

                                End If

                            End If


                        End If
                    End If

                End If
            End If

        Finally
            ' Inside an open transaction the connection is left open so the caller's transaction
            ' is not cut off.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

#End Region


#Region "CheckForPostpartumOverWeight125"

    ''' <summary>
    ''' Adds 111 when BMI meets the overweight threshold. Within six months of delivery the BMI uses
    ''' pre-pregnancy weight; after that it uses the latest measured weight.
    ''' </summary>
    Private Sub CheckForPostpartumOverWeight(ByVal currentParticipant As Participant)

        'Risk Factor:'111 Overweight, pre-pregnancy or prior to breastfeeding'

        'PrePreg Weight/Weight at delivery 
        'Pre BMI:kg/m2  

        If RiskFactorCanBeSystemAssigned(RiskFactorCode111, currentParticipant) Then
            ' Pre-pregnancy weight in pounds. It stays 0 whenever no usable source exists.
            Dim prePregWt As Double

            ' A pregnancy record takes precedence over the postpartum record as the source of
            ' pre-pregnancy weight.
            If Not currentParticipant.Pregnancy Is Nothing Then
                If currentParticipant.Pregnancy.PrePregnancyWeight.Length > 0 Then
                    prePregWt = Convert.ToDouble(currentParticipant.Pregnancy.PrePregnancyWeight)
                Else
                    prePregWt = 0
                End If

            ElseIf Not currentParticipant.Postpartum Is Nothing Then

                If currentParticipant.Postpartum.WeightAtDelivery.Length = 0 Or currentParticipant.Postpartum.WeightGained.Length = 0 Then
                    prePregWt = 0
                Else
                    ' Subtracts the two text fields through VB's implicit numeric conversion. For
                    ' example, 170 − 30 gives 140 lb.
                    prePregWt = CDbl(currentParticipant.Postpartum.WeightAtDelivery - currentParticipant.Postpartum.WeightGained)
                End If


            Else
                prePregWt = 0
            End If


            ' Plain And evaluates both availability checks even when the first is False.
            If AnthropContactAvailable(currentParticipant, 60) And PostpartumInfoAvailable(currentParticipant) Then

                'DEFECT 5423 - START
                If (currentParticipant.Postpartum.ActualDeliveryDate <> Nothing) Then
                    Dim anthPostPartum As AnthropContact
                    ' The latest anthropometric contact supplies height and, after six months, the
                    ' weight too.
                    anthPostPartum = currentParticipant.AnthropContacts.GetRecentAnthropcontact

                    If Not anthPostPartum Is Nothing Then

                        Dim cs As New WIC.Charting.CdcStatisticsCalculator
                        Dim isHighRisk As Boolean
                        Dim recentHeight As Double
                        Dim isOverWeight As Boolean
                        Dim KgsWeight As Double
                        Dim bmiWithRecentWeight As Double
                        Dim numThresholdObese As Double
                        Dim numThresholdOverWeight As Double

                        recentHeight = WIC.Charting.CdcStatisticsCalculator.InchesToCm(anthPostPartum.LengthInches + anthPostPartum.LengthEighths * 0.125, False)

                        ' For example, a contact measured 4 months after delivery uses the 140 lb
                        ' pre-pregnancy weight, while one at 7 months uses the measured weight. If
                        ' prePregWt is 0, the BMI here is computed from a zero weight.
                        If WIC.Common.Utilities.MonthDiff(currentParticipant.Postpartum.ActualDeliveryDate, anthPostPartum.MeasurementDate) < 6 Then
                            KgsWeight = WIC.Charting.CdcStatisticsCalculator.LbsToKg(prePregWt, False)
                        Else
                            ' Measured weight is pounds plus ounces / 16 before conversion to
                            ' kilograms.
                            KgsWeight = WIC.Charting.CdcStatisticsCalculator.LbsToKg(Val(anthPostPartum.WeightPounds + anthPostPartum.WeightOunces * 0.0625), False)
                        End If

                        bmiWithRecentWeight = cs.GetBmiStatistics(GetAge(currentParticipant), GetGenderType(currentParticipant), recentHeight, KgsWeight).Bmi

                        Dim thresholds As RiskFactorThresholds
                        thresholds = GetRiskFactorThresholds(CInt(RiskFactorCode111), currentParticipant, "S")

                        ' Only the first entry of each threshold list is used, with a default BMI
                        ' of 25.
                        If thresholds IsNot Nothing AndAlso thresholds.Count > 0 AndAlso thresholds(0).FieldValue <> "" Then
                            numThresholdOverWeight = thresholds(0).FieldValue
                        Else
                            numThresholdOverWeight = 25.0
                        End If

                        thresholds = GetRiskFactorThresholds(CInt(RiskFactorCode111), currentParticipant, "H")
                        If thresholds IsNot Nothing AndAlso thresholds.Count > 0 AndAlso thresholds(0).FieldValue <> "" Then
                            numThresholdObese = thresholds(0).FieldValue
                        Else
                            ' The high-risk limit also defaults to 25, so with no configuration
                            ' every overweight result can be high risk if the reference allows it.
                            numThresholdObese = 25.0
                        End If

                        isHighRisk = False
                        isOverWeight = False
                        ' The comparison is inclusive: a BMI of exactly 25 counts as overweight.
                        If bmiWithRecentWeight >= numThresholdOverWeight Then
                            isOverWeight = True
                            If bmiWithRecentWeight >= numThresholdObese AndAlso
                              IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode111), currentParticipant) Then
                                isHighRisk = True
                            End If
                        End If

                        If (isOverWeight) Then
                            AddRiskFactor(RiskFactorCode111, isHighRisk, currentParticipant, "")
                        End If
                    End If
                End If
                'DEFECT 5423 - END
            End If
        End If
    End Sub

#End Region

#Region "CheckForUnderWeightPostpartum109"

    ''' <summary>
    ''' Adds 101 when BMI is below the underweight threshold, which defaults to 18.5. The BMI uses
    ''' the lower of pre-pregnancy and measured weight for non-breastfeeding women, and for
    ''' breastfeeding women within six months of delivery. Otherwise it uses measured weight.
    ''' </summary>
    Private Sub CheckForUnderWeightPostpartum(ByVal currentParticipant As Participant)
        'Risk Factor: '101 Unerweight, 
        'PrePreg Weight/Weight at delivery 
        'Pre BMI:kg/m2  
        'Thresholds: '18.5'
        Dim sixMonthsAfterDeliveryDate As Date
        ' Despite its name, this holds pounds until the kilogram conversion further down.
        Dim preWeigthInKGs As Double
        ' Stays 0 when there is no anthropometric contact, which leaves the threshold test below
        ' skipped.
        Dim preBMI As Double

        If RiskFactorCanBeSystemAssigned(RiskFactorCode101, currentParticipant) Then

            If AnthropContactAvailable(currentParticipant, 60) And PostpartumInfoAvailable(currentParticipant) Then

                If (currentParticipant.Postpartum.ActualDeliveryDate <> Nothing) Then
                    ' Without a delivery date this stays at the Date default (year 1), so the
                    ' breastfeeding six-month test below is False.
                    sixMonthsAfterDeliveryDate = DateAdd(DateInterval.Month, 6, currentParticipant.Postpartum.ActualDeliveryDate)


                End If

                ' The contact's height and weight drive the BMI. Without a contact, no BMI is
                ' computed.
                If Not currentParticipant.AnthropContacts Is Nothing Then
                    Dim antpostpartum As AnthropContact

                    antpostpartum = currentParticipant.AnthropContacts.GetRecentAnthropcontact

                    If Not antpostpartum Is Nothing Then

                        Dim cs As WIC.Charting.CdcStatisticsCalculator

                        cs = New WIC.Charting.CdcStatisticsCalculator
                        Dim recentHeight As Double
                        recentHeight = Charting.CdcStatisticsCalculator.InchesToCm(antpostpartum.LengthInches + antpostpartum.LengthEighths * 0.125, False)
                        If PostpartumInfoAvailable(currentParticipant) Then
                            If currentParticipant.Postpartum.WeightAtDelivery.Length = 0 Or currentParticipant.Postpartum.WeightGained.Length = 0 Then
                                preWeigthInKGs = 0.0
                            Else
                                ' Pre-pregnancy weight in pounds: delivery weight minus weight
                                ' gained, through implicit numeric conversion of the text fields.
                                preWeigthInKGs = Val(CDbl(currentParticipant.Postpartum.WeightAtDelivery - currentParticipant.Postpartum.WeightGained))
                            End If
                        End If

                        ' Measured weight in pounds (ounces / 16).
                        Dim dblAntroWeightInlbs As Double = antpostpartum.WeightPounds + antpostpartum.WeightOunces * 0.0625
                        Dim selectedWeight As Double

                        ' And binds tighter than Or, so this reads: NonBreastFeeding, or
                        ' (BreastFeeding and today is before six months after delivery).
                        If currentParticipant.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Or
                            currentParticipant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding And
                            sixMonthsAfterDeliveryDate > Date.Today() Then

                            ' Chooses the lower of the two weights, using pre-pregnancy weight
                            ' only when it is positive. For example, 120 lb pre-pregnancy and 130
                            ' lb measured selects 120. A missing (0) pre-pregnancy weight falls
                            ' back to 130.
                            If (preWeigthInKGs) > 0 And (preWeigthInKGs) < dblAntroWeightInlbs Then

                                selectedWeight = preWeigthInKGs

                            Else
                                selectedWeight = dblAntroWeightInlbs

                            End If
                        Else
                            selectedWeight = dblAntroWeightInlbs
                        End If

                        ' The selected weight in pounds is converted to kilograms here, which is
                        ' why the variable is reused.
                        preWeigthInKGs = Charting.CdcStatisticsCalculator.LbsToKg(selectedWeight, False)

                        preBMI = cs.GetBmiStatistics(GetAge(currentParticipant), GetGenderType(currentParticipant), recentHeight, preWeigthInKGs).Bmi

                    End If

                    Dim thresholds As RiskFactorThresholds

                    ' Without a positive BMI, neither threshold is read and 101 is not added.
                    If preBMI > 0 Then 'this is valid 
                        Dim isHighRisk As Boolean = False
                        Dim risk As Boolean = False
                        Dim numThresholdUnderWeight As Double = 0
                        Dim numThresholdHighRisk As Double = 0


                        thresholds = GetRiskFactorThresholds(CInt(RiskFactorCode101), currentParticipant, "S")
                        If thresholds IsNot Nothing AndAlso thresholds.Count > 0 AndAlso thresholds(0).FieldValue <> "" Then
                            ' Only the first configured entry is used, and its text is converted
                            ' to Double.
                            numThresholdUnderWeight = thresholds(0).FieldValue
                        Else
                            'Default value 
                            numThresholdUnderWeight = 18.5
                        End If

                        thresholds = GetRiskFactorThresholds(CInt(RiskFactorCode101), currentParticipant, "H")
                        If thresholds IsNot Nothing AndAlso thresholds.Count > 0 AndAlso thresholds(0).FieldValue <> "" Then
                            numThresholdHighRisk = thresholds(0).FieldValue
                        Else
                            'default value 
                            numThresholdHighRisk = 18.5

                        End If

                        isHighRisk = False
                        risk = False
                        ' The comparison is strict. For example, a BMI of 18.2 against 18.5 adds
                        ' 101, and exactly 18.5 does not.
                        If preBMI < numThresholdUnderWeight Then
                            risk = True
                            If preBMI < numThresholdHighRisk AndAlso IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode101), currentParticipant) Then 'Pre-prenncy or prior to baby so 101 176 thresh edit
                                isHighRisk = True
                            End If
                        End If

                        If risk Then
                            AddRiskFactor(RiskFactorCode101, isHighRisk, currentParticipant, "")
                        End If

                    End If


                End If
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs every infant risk-factor check in a fixed sequence for one participant, each adding its
    ''' own factor independently.
    ''' </summary>
    Private Sub AddRiskFactorsForInfant(ByVal currentParticipant As Participant)

        ' Set before any check runs so checks reading mAgeInMonths see today's rounded age in
        ' months.
        mAgeInMonths = WIC.Common.Utilities.GetAgeInRoundedMonths(currentParticipant.Member.DateOfBirth, Date.Today)

        CheckForBFInfantOfWomanAtNutritionalRisk(currentParticipant)
        CheckForOnWicDuringPregnancy(currentParticipant) 'RF701

        CheckForUnderWeightInfant(currentParticipant)
        CheckForOverWeightInfant(currentParticipant)
        CheckForLowBirthWeight(currentParticipant)
        CheckForPrematurity(currentParticipant) 'Risk Factor: Prematurity is: '142'
        CheckSmallForGestationalAge(currentParticipant) 'Risk Factor: SGA is: '151'
        CheckLargeForGestationalAge(currentParticipant) 'Risk Factor: LGA is: '153' created based off of 151 logic
        CheckForRiskFactorAnemia(currentParticipant) 'checklist-RF: Anemia
        CheckForLeadPoisoning(currentParticipant)
        CheckForHomeless(currentParticipant)
        CheckForMigrant(currentParticipant)
        CheckForFosterCare(currentParticipant)
        CheckForSmoking(currentParticipant)
        CheckForInfrequentBreastfeeding(currentParticipant)
        CheckForInadequateGrowth(currentParticipant)
        CheckForShortStatureInfant(currentParticipant) 'Defect 4390--logic of 114 is used for infants
        CheckForDiabetesMellitus(currentParticipant)
        CheckForHypertension(currentParticipant)
        CheckForOverWeightForLength(currentParticipant)

    End Sub

#Region "CheckForInfrequentBreastfeeding"

    'SCR 24000 Add new Risk Factor 418 Infrequent Breast Feeding
    Private Sub CheckForInfrequentBreastfeeding(ByVal currentParticipant As Participant)

        ' Adds 418 when the child's breastfeeding amount code is "1" and the latest diet intake
        ' shows too few feeds. The minimum is 8 feeds a day under 2 months of age and 6 a day from
        ' 2 months on.
        If RiskFactorCanBeSystemAssigned(RiskFactorCode418, currentParticipant) Then
            ' Stays False when the child record or diet intake is unavailable, so nothing is
            ' added.
            Dim infrequentBreastFeedingFound As Boolean

            If ChildAvailable(currentParticipant) And DietIntakeAvailable(currentParticipant) Then
                ' Unrounded months are used here, unlike mAgeInMonths. For example, 1.5 months
                ' with 7 feeds a day qualifies, while 3 months with 7 feeds does not.
                Dim AgeInMonths As Double = WIC.Common.Utilities.GetAgeInMonths(currentParticipant.Member.DateOfBirth, Date.Today)

                If currentParticipant.Child.AmountBreastfeedingCode = "1" And AgeInMonths < 2 And currentParticipant.DietIntakes.MostRecent.BreastfeedingTimesPerDay < 8 Then
                    infrequentBreastFeedingFound = True
                ElseIf currentParticipant.Child.AmountBreastfeedingCode = "1" And AgeInMonths >= 2 And currentParticipant.DietIntakes.MostRecent.BreastfeedingTimesPerDay < 6 Then
                    infrequentBreastFeedingFound = True
                Else
                    infrequentBreastFeedingFound = False
                End If
            End If

            If infrequentBreastFeedingFound Then
                Dim highRisk As Boolean = IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode418), currentParticipant)
                AddRiskFactor(RiskFactorCode418, highRisk, currentParticipant, "")
            End If

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Adds 903 whenever the member record has foster parents. The high-risk flag comes from the
    ''' reference alone.
    ''' </summary>
    Private Sub CheckForFosterCare(ByVal currentParticipant As Participant)
        If RiskFactorCanBeSystemAssigned(RiskFactorCode903, currentParticipant) Then
            If currentParticipant.Member.HasFosterParents Then
                Dim highRisk As Boolean
                highRisk = IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode903), currentParticipant)
                AddRiskFactor(RiskFactorCode903, highRisk, currentParticipant, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds 338 when the pregnancy record shows any breastfeeding amount or current breastfeeding
    ''' of an infant or child. currentParticipant.Pregnancy must be set before this is called.
    ''' </summary>
    Private Sub CheckForBfWhilePregnant(ByVal currentParticipant As Participant)

        If RiskFactorCanBeSystemAssigned(RiskFactorCode338, currentParticipant) Then


            If currentParticipant.Pregnancy.HasBreastfeedingAmount OrElse currentParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant OrElse currentParticipant.Pregnancy.IsCurrentlyBreastfeedingChild Then
                Dim highRisk As Boolean
                highRisk = IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode338), currentParticipant)
                AddRiskFactor(RiskFactorCode338, highRisk, currentParticipant, "")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds 153 when birth weight in ounces reaches the configured absolute limit. Otherwise it
    ''' adds 153 when the weight reaches the 90th percentile for the recorded weeks of gestation.
    ''' Either way, high risk needs the "H" absolute limit and the reference.
    ''' </summary>
    Private Sub CheckLargeForGestationalAge(ByVal currentParticipant As Participant)

        Dim threshold As IntrauterineWeight

        Dim shouldAddRiskFactor As Boolean = False
        Dim isHighRisk As Boolean = False

        ' Reads the class field mChildWeightInOunces. A zero weight, or one equal to 1584 oz (99
        ' lb), skips the check.
        If ChildAvailable(currentParticipant) AndAlso mChildWeightInOunces <> 0 AndAlso (mChildWeightInOunces) / 16 <> 99 Then
            Dim thresholds As RiskFactorThresholds
            Dim thresholdLgaHighRisk As Double
            Dim thresholdLgaAddRF As Double


            thresholds = GetRiskFactorThresholds(CInt(RiskFactorCode153), currentParticipant, "S")
            If thresholds IsNot Nothing AndAlso thresholds.Count > 0 AndAlso thresholds(0).FieldValue <> "" Then
                ' The list holds pounds at index 0 and ounces at index 1, combined into ounces.
                ' For example, 8 lb 13 oz becomes 141 oz.
                thresholdLgaAddRF = (thresholds(0).FieldValue * 16) + thresholds(1).FieldValue ' convert to ounces
            Else
                ' The default of 144 oz equals 9 lb.
                thresholdLgaAddRF = 144
            End If

            thresholds = GetRiskFactorThresholds(CInt(RiskFactorCode153), currentParticipant, "H")
            If thresholds IsNot Nothing AndAlso thresholds.Count > 0 AndAlso thresholds(0).FieldValue <> "" Then
                thresholdLgaHighRisk = (thresholds(0).FieldValue * 16) + thresholds(1).FieldValue ' convert to ounces
            Else
                thresholdLgaHighRisk = 144
            End If


            If mChildWeightInOunces >= thresholdLgaAddRF Then
                shouldAddRiskFactor = True
                If mChildWeightInOunces >= thresholdLgaHighRisk AndAlso IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode153), currentParticipant) Then
                    isHighRisk = True
                End If
            Else
                ' Weeks of gestation are stored as text. Val turns empty or non-numeric text into
                ' 0.
                threshold = GetIntrauterineWeight(CInt(Val(currentParticipant.Child.WeeksGestation)))

                ' Only a loaded percentile record, one that is not new, is used for the
                ' comparison.
                If threshold IsNot Nothing AndAlso Not threshold.IsNew Then
                    If mChildWeightInOunces >= threshold.PercentileNinety Then
                        shouldAddRiskFactor = True
                        ' Even via the percentile path, the high-risk flag still compares against
                        ' the absolute "H" limit in ounces.
                        If mChildWeightInOunces >= thresholdLgaHighRisk AndAlso IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode153), currentParticipant) Then
                            isHighRisk = True
                        End If
                    End If

                End If

            End If

        End If

        ' Assignability is checked only after the weight tests, and gates the add alone.
        If RiskFactorCanBeSystemAssigned(RiskFactorCode153, currentParticipant) Then

            If shouldAddRiskFactor Then
                AddRiskFactor(RiskFactorCode153, isHighRisk, currentParticipant, "")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds 151 when birth weight in ounces is at or below the 10th percentile for the recorded
    ''' weeks of gestation. isHighRisk is never assigned, so 151 is always added as not high risk.
    ''' </summary>
    Private Sub CheckSmallForGestationalAge(ByVal currentParticipant As Participant)

        Dim isHighRisk As Boolean
        Dim threshold As IntrauterineWeight


        If ChildAvailable(currentParticipant) AndAlso RiskFactorCanBeSystemAssigned(RiskFactorCode151, currentParticipant) Then

            threshold = GetIntrauterineWeight(CInt(Val(currentParticipant.Child.WeeksGestation)))

            ' A percentile record with zero weeks of gestation is ignored.
            If threshold IsNot Nothing AndAlso threshold.WeeksOfGestation > 0 AndAlso mChildWeightInOunces <= threshold.PercentileTen Then AddRiskFactor(RiskFactorCode151, isHighRisk, currentParticipant, "")

        End If


    End Sub

    ''' <summary>
    ''' Adds 142 when the days from the mother's last-menstrual-period start to the infant's date of
    ''' birth are within the threshold, given in weeks.
    ''' </summary>
    Private Sub CheckForPrematurity(ByVal currentParticipant As Participant)
        'Risk Factor: beginning  of Pregnancy to date of delivery criteria for  prematurity is <= Threshold ( will be 37 weeks)
        Dim daysPregnancy As Integer
        Dim mother As Participant
        Dim infantPostpartum As Postpartum
        If ChildAvailable(currentParticipant) AndAlso RiskFactorCanBeSystemAssigned(RiskFactorCode142, currentParticipant) Then
            daysPregnancy = 0

            'Get mother Postpartum information
            If currentParticipant.Child.MotherStateWicId <> "" Then

                ' The mother is found through the child's stored mother state WIC id. The infant
                ' entry is then located by matching ids.
                mother = GetParticipant(currentParticipant.Child.MotherStateWicId)
                If Not mother.PostPartumInfants Is Nothing AndAlso mother.PostPartumInfants.Count > 0 Then

                    For Each motherInfant As PostPartumInfant In mother.PostPartumInfants
                        ' If several entries match, the last one with a valid start date
                        ' determines daysPregnancy.
                        If motherInfant.StateWicId = currentParticipant.StateWicId Then
                            infantPostpartum = GetPostpartum(CInt(motherInfant.PostPartumId))

                            ' Date.MinValue means no start date was recorded, and daysPregnancy
                            ' then stays 0.
                            If infantPostpartum.LmpStartDate > Date.MinValue Then
                                daysPregnancy = DateDiff(DateInterval.Day, infantPostpartum.LmpStartDate, currentParticipant.Member.DateOfBirth)
                            End If
                        End If
                    Next

                End If

            End If

            ' Zero or negative day counts skip the check, since no valid start date was found.
            If daysPregnancy > 0 Then
                Dim isHighRisk As Boolean
                Dim thresholdV As Double

                Dim thresholdC As Double

                Dim thresholds As RiskFactorThresholds
                thresholds = GetRiskFactorThresholds(CInt(RiskFactorCode142), currentParticipant, "S")

                If thresholds IsNot Nothing AndAlso thresholds.Count > 0 AndAlso thresholds(0).FieldValue <> "" Then
                    thresholdC = thresholds(0).FieldValue
                Else
                    'Default value 
                    thresholdC = 37
                End If

                thresholds = GetRiskFactorThresholds(CInt(RiskFactorCode142), currentParticipant, "H")

                If thresholds IsNot Nothing AndAlso thresholds.Count > 0 AndAlso thresholds(0).FieldValue <> "" Then
                    thresholdV = thresholds(0).FieldValue
                Else
                    'default value 
                    thresholdV = 37
                End If

                isHighRisk = False
                Dim setAddRiskFactor As Boolean = False

                ' Weeks are converted to days. For example, the default of 37 weeks is 259 days,
                ' so a birth after 250 days qualifies and one after 260 days does not.
                If daysPregnancy <= thresholdC * 7 Then ' #2480 - Change [Day(s) to Week(s)]
                    setAddRiskFactor = True
                    If daysPregnancy <= thresholdV * 7 AndAlso IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode142), currentParticipant) Then '#2480 - Change [Day(s) to Week(s)]
                        isHighRisk = True
                    End If
                End If

                If setAddRiskFactor Then
                    AddRiskFactor(RiskFactorCode142, isHighRisk, currentParticipant, "")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds 702, never flagged high risk, when the child has a linked mother record that loads and
    ''' the child is currently breastfed.
    ''' </summary>
    Private Sub CheckForBFInfantOfWomanAtNutritionalRisk(ByVal currentParticipant As Participant)


        If RiskFactorCanBeSystemAssigned(RiskFactorCode702, currentParticipant) Then

            ' This starting instance is replaced by the loaded mother whenever a mother id exists.
            Dim mother As New Participant

            If currentParticipant.Child IsNot Nothing AndAlso currentParticipant.Child.MotherStateWicId <> "" Then

                ' The mother is only checked for existence. None of her data affects 702.
                mother = GetParticipant(currentParticipant.Child.MotherStateWicId)

                If Not mother Is Nothing Then
                    If Not currentParticipant.Child Is Nothing Then 'If participant is child


                        If currentParticipant.Child.IsCurrentlyBreastfed() = True Then
                            AddRiskFactor(RiskFactorCode702, False, currentParticipant, "")
                        End If
                    End If
                End If

            End If



            mother = Nothing


        End If

    End Sub

    ''' <summary>
    ''' Adds 701, never flagged high risk, when the linked mother's postpartum record says she was
    ''' on WIC during pregnancy.
    ''' </summary>
    Private Sub CheckForOnWicDuringPregnancy(ByVal currentParticipant As Participant)

        If RiskFactorCanBeSystemAssigned(RiskFactorCode701, currentParticipant) Then

            Dim mother As New Participant

            If currentParticipant.Child IsNot Nothing AndAlso currentParticipant.Child.MotherStateWicId <> "" Then

                mother = GetParticipant(currentParticipant.Child.MotherStateWicId)

                If Not mother Is Nothing Then
                    ' A mother with no postpartum record gives no 701.
                    If Not mother.Postpartum Is Nothing Then


                        If mother.Postpartum.WasOnWicDuringPregnancy Then
                            AddRiskFactor(RiskFactorCode701, False, currentParticipant, "")
                        End If
                    End If
                End If

            End If

            mother = Nothing

        End If

    End Sub

#Region "CheckForBFMotherOfInfantAtNutritionalRisk"

    ''' <summary>
    ''' Adds 601, never flagged high risk, once if any of the woman's post-partum infants is on WIC.
    ''' Exit For stops the loop after the first match, so the factor is not added more than once.
    ''' </summary>
    Private Sub CheckForBFMotherOfInfantAtNutritionalRisk(ByVal currentParticipant As Participant)

        If RiskFactorCanBeSystemAssigned(RiskFactorCode601, currentParticipant) Then
            If Not currentParticipant.PostPartumInfants Is Nothing AndAlso currentParticipant.PostPartumInfants.Count > 0 Then

                For Each infant As PostPartumInfant In currentParticipant.PostPartumInfants
                    If infant.IsOnWIc Then

                        AddRiskFactor(RiskFactorCode601, False, currentParticipant, "")

                        Exit For
                    End If

                Next

            End If

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Adds 601, never flagged high risk, for a pregnant woman currently breastfeeding an infant.
    ''' currentParticipant.Pregnancy must be set before this is called.
    ''' </summary>
    Private Sub CheckForPregnantMotherOfInfantAtNutritionalRisk(ByVal currentParticipant As Participant)

        If RiskFactorCanBeSystemAssigned(RiskFactorCode601, currentParticipant) Then

            If currentParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant = True Then

                AddRiskFactor(RiskFactorCode601, False, currentParticipant, "")

            End If

        End If
    End Sub


#End Region


End Class
