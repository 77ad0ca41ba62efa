' Partial-class checks that decide whether a participant gets system-assigned nutrition risk
' factors from the most recent anthropometric contact, the certification, the postpartum record
' and postpartum infant weights. Each check passes RiskFactorCanBeSystemAssigned for its code
' before anything is added. CheckWeightOfChild asks once per code, after it has computed its
' score. When a code applies, IsRiskFactorReferenceHighRisk or the measured percentile sets the
' high-risk flag, and AddRiskFactor reports the result. Growth checks convert inches-plus-eighths
' and pounds-plus-ounces to metric. They use the WHO calculator for recumbent contacts under 24
' months measured on or after the creation time of a database version row, and the CDC calculator
' otherwise. Cut-offs come from GetRiskFactorThresholds, with hard-coded defaults when the table
' gives no usable value.
Imports WIC.Charting
Imports WIC.Common
Imports System.Data.SqlClient
Imports WIC.Security
Imports System.Transactions
Imports System.ServiceModel
Imports DRALENIA.BPDS.Security

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Check for inadequate growth during the previous 12-24 months.
    ''' </summary>
    Private Sub CheckForInadequateGrowth(ByVal participant As Participant)

        Dim isAnthropContactAvailable As Boolean
        Dim isChildAvailable As Boolean
        Dim mRecentAnthropContact As AnthropContact
        Dim ChildAgeInMonths As Double
        Dim isHighRisk As Boolean

        ' Nothing is read or computed unless code 135 may be system-assigned for this participant;
        ' otherwise the sub returns without calling AddRiskFactor.
        If RiskFactorCanBeSystemAssigned(RiskFactorCode135, participant) Then
            ' Passes 60 to AnthropContactAvailable, the same argument the other growth checks in
            ' this file use, so they all judge availability alike.
            isAnthropContactAvailable = AnthropContactAvailable(participant, 60)
            isChildAvailable = ChildAvailable(participant)
            ' A fresh AnthropContact is assigned first so the variable is never Nothing; the
            ' participant's real contact replaces it only when availability was confirmed.
            mRecentAnthropContact = New AnthropContact()

            If isAnthropContactAvailable Then mRecentAnthropContact = participant.AnthropContacts.GetRecentAnthropcontact()

            ' Non-short-circuit And is used, but both flags are already computed, so the age and
            ' evaluation run only when a child record and a contact both exist.
            If isChildAvailable And isAnthropContactAvailable Then
                ' Age is measured up to the contact's MeasurementDate rather than today, so the
                ' decision reflects the child's age when measured.
                ChildAgeInMonths = WIC.Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, mRecentAnthropContact.MeasurementDate)
                ' A child older than 24 months measured lying down leaves the sub at once and
                ' EvaluateRF135 is never asked. For example, 25.3 months with WasRecumbent True
                ' exits, while 25.3 months standing or 23 months recumbent continues.
                If ChildAgeInMonths > 24 And mRecentAnthropContact.WasRecumbent Then Exit Sub
                ' EvaluateRF135 alone decides whether code 135 applies; this sub only supplies the
                ' chosen contact and adds the factor when it returns True.
                If EvaluateRF135(mRecentAnthropContact, participant) Then
                    ' The high-risk flag comes from the code's reference data, not from the
                    ' measurement itself.
                    isHighRisk = Me.IsRiskFactorReferenceHighRisk(RiskFactorCode135, participant)
                    Me.AddRiskFactor(RiskFactorCode135, isHighRisk, participant, "")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' If the member has a Letter of Transfer of Certification from another agency, 
    ''' this risk factor should be assigned to the participant.
    ''' </summary>
    Private Sub CheckForTransferOfCertification(ByVal participant As Participant)

        ' Code 502 is a local constant here, while the other checks use class-level code fields.
        Const RiskFactorCode502 As String = "502"
        Dim isHighRisk As Boolean

        If RiskFactorCanBeSystemAssigned(RiskFactorCode502, participant) Then
            ' A participant without a Certification object is skipped rather than having
            ' HasVocDocument read on Nothing.
            If Not participant.Certification Is Nothing Then
                ' Only the presence of the VOC document matters; nothing else on the certification
                ' is compared.
                If participant.Certification.HasVocDocument Then
                    isHighRisk = Me.IsRiskFactorReferenceHighRisk(RiskFactorCode502, participant)
                    Me.AddRiskFactor(RiskFactorCode502, isHighRisk, participant, "")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Decides code 121 from the most recent contact for any participant with a usable contact,
    ''' without requiring a child record. Only contacts taken under 24 months of unadjusted age are
    ''' scored, after a prematurity correction of the birthday, using WHO or CDC height-for-age.
    ''' Older participants get their reference flag read but no score, so they never receive the
    ''' factor here. The factor is added once at the end, with AlreadyReported as its high-risk
    ''' flag.
    ''' </summary>
    Private Sub CheckForShortStatureInfant(ByVal participant As Participant)

        Dim isOlderRiskFactorHighRisk As Boolean
        Dim shouldAddRiskFactor As Boolean

        Dim recentAnthropContact As AnthropContact
        Dim heightInInches As Double
        ' Starts as an empty list; only infant contacts replace it with a gender-specific table,
        ' which the CDC fallback loop later scans.
        Dim lengthWeightAgesList As LengthWeightAges = New LengthWeightAges()
        Dim isHeightAvailable As Boolean
        Dim riskFactorThresholdList As RiskFactorThresholds
        Dim highRA As Double
        Dim lowRA As Double
        Dim Bday As Date
        Dim newRiskFactorMinAge As Date
        Dim isInfant As Boolean
        Dim weightForHeightPercent As Double
        Dim weightForHeightWho As Double
        Dim height As Double
        Dim weight As Double
        Dim indexCounter As Integer
        Dim AlreadyReported As Boolean
        ' Both flags start False and are only ever set to True below, so any branch that finds
        ' nothing leaves code 121 unadded.
        shouldAddRiskFactor = False
        AlreadyReported = False

        ' AndAlso means RiskFactorCanBeSystemAssigned is asked only after a contact is known to be
        ' available.
        If AnthropContactAvailable(participant, 60) AndAlso RiskFactorCanBeSystemAssigned(RiskFactorCode121, participant) Then
            recentAnthropContact = participant.AnthropContacts.GetRecentAnthropcontact()
            ' GetRecentAnthropcontact may still return Nothing, in which case nothing is scored or
            ' added.
            If Not recentAnthropContact Is Nothing Then
                ' Length is stored as whole inches plus eighths; for example, 30 inches and 4
                ' eighths gives 30 + 4/8 = 30.5.
                heightInInches = recentAnthropContact.LengthInches + (recentAnthropContact.LengthEighths / 8.0)
                ' A combined length of exactly 99 is excluded from all scoring, so no factor is
                ' added for that contact.
                If heightInInches <> 99 Then
                    ' Infant status uses the real date of birth; the prematurity correction
                    ' further down only changes the age passed to the calculators.
                    If WIC.Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, recentAnthropContact.MeasurementDate) < 24 Then
                        isInfant = True
                    Else
                        isInfant = False
                    End If
                    ' Any GenderCode other than "M", including an empty one, takes the second
                    ' table.
                    If participant.Member.GenderCode = "M" Then
                        If isInfant Then
                            lengthWeightAgesList = Me.GetLengthWeightAges(1)  '1 is the WIC Code for Male HAZ
                            ' For infants the table must have at least one row or scoring stops;
                            ' older participants pass this step without loading a table.
                            If lengthWeightAgesList.Count > 0 Then
                                isHeightAvailable = True
                            End If
                        Else
                            isHeightAvailable = True
                        End If
                    Else
                        If isInfant Then
                            lengthWeightAgesList = Me.GetLengthWeightAges(5)  '5 is the WIC Code for Female HAZ
                            If lengthWeightAgesList.Count > 0 Then
                                isHeightAvailable = True
                            End If
                        Else
                            isHeightAvailable = True
                        End If
                    End If
                    ' When an infant's table is empty, isHeightAvailable stays False and the whole
                    ' scoring block is skipped.
                    If isHeightAvailable Then

                        '3951
                        isOlderRiskFactorHighRisk = IsRiskFactorReferenceHighRisk(RiskFactorCode121, participant) 'We always want True or False to get Anthroprometric and Biochemical.
                        ' The reference flag is read before branching because each high-risk
                        ' outcome below combines it with the measured percentile, except the 45 cm
                        ' case, which forces high risk on its own.
                        If isInfant Then
                            Dim LMPInstallationDtTbl As DataSet
                            ' The cut-off starts at the largest Date, so if no version row exists,
                            ' practically no measurement date reaches it and the CDC branch is
                            ' used.
                            newRiskFactorMinAge = #12/31/9999#
                            LMPInstallationDtTbl = New DataSet
                            Dim versionManager = New Utilities.SystemManager()
                            ' The creation time of the version row fetched here becomes the
                            ' earliest measurement date scored with WHO; Tables(0) is indexed
                            ' directly, so the DataSet is expected to hold at least one table.
                            LMPInstallationDtTbl = versionManager.GetDatabaseVersionTable("2.16.00")
                            If LMPInstallationDtTbl.Tables(0).Rows.Count > 0 Then
                                ' Only the first row is read, and its CreateDttm is converted with
                                ' CDate.
                                newRiskFactorMinAge = CDate(LMPInstallationDtTbl.Tables(0).Rows(0).Item("CreateDttm"))
                            End If
                            ' Bday starts as the real birth date and moves later only for children
                            ' whose gestation does not exceed PrematurityDaysLimit.
                            Bday = participant.Member.DateOfBirth
                            Dim conversionFactor As Integer = 0
                            ' With no child record or a non-numeric WeeksGestation,
                            ' conversionFactor becomes 1000, which skips the correction whenever
                            ' PrematurityDaysLimit is below 1000.
                            If Not (participant.Child Is Nothing) Then
                                If IsNumeric(participant.Child.WeeksGestation) Then
                                    ' Gestation in days is weeks times seven plus any numeric
                                    ' DaysGestation. For example, 34 weeks and 3 days gives 238 +
                                    ' 3 = 241, and a non-numeric DaysGestation leaves 238.
                                    conversionFactor = CInt(CDbl(participant.Child.WeeksGestation) * 7)
                                    If IsNumeric(participant.Child.DaysGestation) Then
                                        conversionFactor = CInt(conversionFactor + CDbl(participant.Child.DaysGestation))
                                    End If
                                Else
                                    conversionFactor = 1000   'if child voc is not available, make the conversion factor more than 259
                                End If
                            Else
                                conversionFactor = 1000  'if child Voc is NULL, make the conversion factor more than 259
                            End If
                            ' The birthday moves forward by the days missing from a 280-day term.
                            ' With 241 days of gestation, Diff is 39 and Bday becomes the birth
                            ' date plus 39 days, so the infant is scored at corrected age.
                            If conversionFactor <= PrematurityDaysLimit Then
                                Dim Diff As Integer = 280 - conversionFactor   '280 total days in 40 weeks, conversionFactor is the member's current gestation physical days 
                                Bday = participant.Member.DateOfBirth.AddDays(Diff) 'adds parameter days to 40 weeks 
                            End If
                            ' If the corrected birthday falls on or after the measurement date,
                            ' the infant has no positive corrected age and is not scored at all.
                            If Bday < recentAnthropContact.MeasurementDate Then
                                ' Age comes from the corrected Bday, so a premature infant is
                                ' compared with younger norms than the real age would give.
                                Dim age As Double = WIC.Common.Utilities.GetAgeInMonths(Bday, recentAnthropContact.MeasurementDate)
                                ' WHO norms apply only to recumbent contacts dated on or after the
                                ' version cut-off; standing contacts and earlier dates fall to the
                                ' CDC branch.
                                If recentAnthropContact.MeasurementDate >= newRiskFactorMinAge.Date AndAlso recentAnthropContact.WasRecumbent Then
                                    Dim whoCalculator As New WhoStatisticsCalculator
                                    Dim anthropStatisticsWHO As WhoStatisticsCalculator.AnthropStatistics
                                    ' Eighths are multiplied by 0.125 and ounces by 0.0625,
                                    ' matching the inch total above, before conversion to
                                    ' centimetres and kilograms.
                                    height = WhoStatisticsCalculator.InchesToCm(recentAnthropContact.LengthInches + recentAnthropContact.LengthEighths * 0.125)
                                    weight = WhoStatisticsCalculator.LbsToKg(recentAnthropContact.WeightPounds + (recentAnthropContact.WeightOunces * 0.0625))
                                    anthropStatisticsWHO = whoCalculator.GetStatistics(age, Me.GetGenderType(participant), height, weight).AnthropStatistics
                                    ' Holds HeightForAgePercent rounded to two places. The next
                                    ' test uses the unrounded value, so 0.003 passes it and is
                                    ' then compared with the thresholds as 0.
                                    weightForHeightWho = System.Math.Round(anthropStatisticsWHO.HeightForAgePercent, 2)
                                    If anthropStatisticsWHO.HeightForAgePercent > 0 Then
                                        ' The "S" list supplies the low cut-off from Item(1), so
                                        ' it needs at least two rows; the "H" list supplies the
                                        ' high cut-off from Item(0). A missing list, too few rows
                                        ' or an empty WHOFieldValue falls back to 5.0 and 2.3, and
                                        ' the text value is converted implicitly to Double.
                                        riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "S")
                                        If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 1 AndAlso riskFactorThresholdList.Item(1).WHOFieldValue <> "" Then
                                            lowRA = riskFactorThresholdList.Item(1).WHOFieldValue
                                        Else
                                            lowRA = 5.0
                                        End If
                                        riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "H")
                                        If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 0 AndAlso riskFactorThresholdList.Item(0).WHOFieldValue <> "" Then
                                            highRA = riskFactorThresholdList.Item(0).WHOFieldValue
                                        Else
                                            highRA = 2.3
                                        End If
                                        ' Worked case with the defaults: 4.0 is at or below 5.0,
                                        ' so the factor is added, but it is above 2.3, so
                                        ' AlreadyReported stays False. A value of 2.0 also sets
                                        ' AlreadyReported, but only when the reference is high
                                        ' risk.
                                        If weightForHeightWho <= lowRA Then
                                            shouldAddRiskFactor = True
                                            If weightForHeightWho <= highRA And isOlderRiskFactorHighRisk Then
                                                AlreadyReported = True
                                            End If
                                        End If
                                    Else
                                        ' With no positive percentile, a length of 45 cm or less
                                        ' still adds the factor and forces high risk regardless of
                                        ' the reference; longer lengths add nothing.
                                        If height <= 45 Then
                                            shouldAddRiskFactor = True
                                            AlreadyReported = True
                                        End If
                                    End If
                                Else
                                    ' CDC scoring here covers recumbent infants measured before
                                    ' the cut-off as well as standing infants, and it passes the
                                    ' position from GetMeasurementPosition rather than from the
                                    ' contact.
                                    Dim cdcStatisticsCalculatorlDetails = New CdcStatisticsCalculator()
                                    Dim anthropStatisticsCDC As CdcStatisticsCalculator.AnthropStatistics
                                    height = CdcStatisticsCalculator.InchesToCm(recentAnthropContact.LengthInches + recentAnthropContact.LengthEighths * 0.125, False) 'In centimeters
                                    weight = CdcStatisticsCalculator.LbsToKg(recentAnthropContact.WeightPounds + recentAnthropContact.WeightOunces * 0.0625, False) 'In KGs
                                    anthropStatisticsCDC = (cdcStatisticsCalculatorlDetails.GetStatistics(age, Me.GetGenderType(participant), height, weight, Me.GetMeasurementPosition(participant))).AnthropStatistics
                                    weightForHeightPercent = System.Math.Round(anthropStatisticsCDC.HeightForAgePercent, 2)
                                    ' In this branch the rounded value drives the > 0 test, unlike
                                    ' the WHO branch, which tests the unrounded value.
                                    If weightForHeightPercent > 0 Then
                                        ' CDC cut-offs read FieldValue instead of WHOFieldValue
                                        ' and default to 10.0 and 5.0.
                                        riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "S")
                                        If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 1 AndAlso riskFactorThresholdList.Item(1).FieldValue <> "" Then
                                            lowRA = riskFactorThresholdList.Item(1).FieldValue
                                        Else
                                            lowRA = 10.0
                                        End If
                                        riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "H")
                                        If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 0 AndAlso riskFactorThresholdList.Item(0).FieldValue <> "" Then
                                            highRA = riskFactorThresholdList.Item(0).FieldValue
                                        Else
                                            highRA = 5.0
                                        End If
                                        ' With the defaults, 8.5 adds the factor without high
                                        ' risk, while 4.0 adds it as high risk when the reference
                                        ' is high risk.
                                        If weightForHeightPercent <= lowRA Then
                                            shouldAddRiskFactor = True
                                            If weightForHeightPercent <= highRA And isOlderRiskFactorHighRisk Then
                                                AlreadyReported = True
                                            End If
                                        End If
                                    Else
                                        ' Fallback when the CDC percentile is 0 or less. It scans
                                        ' the infant table for a row whose AgeMonths equals
                                        ' Me.mAgeInMonths and compares the length in inches with
                                        ' that row's Percentile10 and Percentile5. The loop stops
                                        ' at the first row that triggers; if no row matches,
                                        ' nothing is added.
                                        For indexCounter = 0 To lengthWeightAgesList.Count - 1
                                            If lengthWeightAgesList.Item(indexCounter).AgeMonths = Me.mAgeInMonths Then
                                                If heightInInches <= lengthWeightAgesList.Item(indexCounter).Percentile10 Then
                                                    shouldAddRiskFactor = True
                                                    If heightInInches <= lengthWeightAgesList.Item(indexCounter).Percentile5 And isOlderRiskFactorHighRisk Then AlreadyReported = True
                                                    Exit For
                                                End If
                                            End If
                                        Next
                                    End If
                                    ' The table is released after CDC scoring and is not read
                                    ' again in this sub.
                                    lengthWeightAgesList = Nothing
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' The factor is added at most once, after all branches, with AlreadyReported as its
            ' high-risk flag.
            If shouldAddRiskFactor Then
                Me.AddRiskFactor(RiskFactorCode121, AlreadyReported, participant, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same infant scoring as CheckForShortStatureInfant, but it requires a child
    ''' record up front and computes a CDC score for an infant only when the contact was not
    ''' recumbent. Participants of 24 months or more measured standing get a separate CDC
    ''' height-for-age check, bounded by MAX_HEIGHT_STANDING. Code 121 is added at most once, at the
    ''' end.
    ''' </summary>
    Private Sub CheckForShortStatureChild(ByVal participant As Participant)
        Dim AlreadyReported As Boolean
        Dim isOlderRiskFactorHighRisk As Boolean
        Dim shouldAddRiskFactor As Boolean
        Dim isHeightAvailable As Boolean

        Dim recentAnthropContact As AnthropContact
        Dim heightInInches As Double
        Dim lengthWeightAgesList As LengthWeightAges = New LengthWeightAges()
        Dim riskFactorThresholdList As RiskFactorThresholds
        Dim highRA As Double
        Dim lowRA As Double

        Dim height As Double
        Dim weight As Double
        Dim weightForHeightPercent As Double
        Dim weightForHeightWho As Double
        Dim indexCounter As Integer
        Dim Bday As Date
        Dim newRiskFactorMinAge As Date
        Dim isInfant As Boolean

        shouldAddRiskFactor = False
        AlreadyReported = False

        ' All three gates use AndAlso, so later checks are skipped as soon as an earlier one
        ' fails.
        If (AnthropContactAvailable(participant, 60) AndAlso ChildAvailable(participant) AndAlso RiskFactorCanBeSystemAssigned(RiskFactorCode121, participant)) Then
            recentAnthropContact = participant.AnthropContacts.GetRecentAnthropcontact()
            If Not recentAnthropContact Is Nothing Then
                heightInInches = recentAnthropContact.LengthInches + (recentAnthropContact.LengthEighths / 8.0)
                If heightInInches <> 99 Then
                    If WIC.Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, recentAnthropContact.MeasurementDate) < 24 Then
                        isInfant = True
                    Else
                        isInfant = False
                    End If
                    If participant.Member.GenderCode = "M" Then
                        If isInfant Then
                            lengthWeightAgesList = Me.GetLengthWeightAges(1)  '1 is the WIC Code for Male HAZ
                            If lengthWeightAgesList.Count > 0 Then
                                isHeightAvailable = True
                            End If
                        Else
                            isHeightAvailable = True
                        End If
                    Else
                        If isInfant Then
                            lengthWeightAgesList = Me.GetLengthWeightAges(5)  '5 is the WIC Code for Female HAZ
                            If lengthWeightAgesList.Count > 0 Then
                                isHeightAvailable = True
                            End If
                        Else
                            isHeightAvailable = True
                        End If
                    End If
                    ' An infant whose gender table is empty skips everything, including the
                    ' 24-month-and-older branch, which is reachable only when isInfant is False.
                    If isHeightAvailable Then

                        '3951
                        isOlderRiskFactorHighRisk = IsRiskFactorReferenceHighRisk(RiskFactorCode121, participant) 'We always want True or False to get Anthroprometric and Biochemical.
                        If isInfant Then
                            Dim LMPInstallationDtTbl As DataSet
                            newRiskFactorMinAge = #12/31/9999#
                            LMPInstallationDtTbl = New DataSet
                            Dim versionManager = New Utilities.SystemManager()
                            LMPInstallationDtTbl = versionManager.GetDatabaseVersionTable("2.16.00")
                            If LMPInstallationDtTbl.Tables(0).Rows.Count > 0 Then
                                newRiskFactorMinAge = CDate(LMPInstallationDtTbl.Tables(0).Rows(0).Item("CreateDttm"))
                            End If
                            Bday = participant.Member.DateOfBirth
                            Dim conversionFactor As Integer = 0
                            If Not (participant.Child Is Nothing) Then
                                If IsNumeric(participant.Child.WeeksGestation) Then
                                    conversionFactor = CInt(CDbl(participant.Child.WeeksGestation) * 7)
                                    If IsNumeric(participant.Child.DaysGestation) Then
                                        conversionFactor = CInt(conversionFactor + CDbl(participant.Child.DaysGestation))
                                    End If
                                Else
                                    conversionFactor = 1000   'if child voc is not available, make the conversion factor more than 259
                                End If
                            Else
                                conversionFactor = 1000  'if child Voc is NULL, make the conversion factor more than 259
                            End If
                            ' This is the same prematurity correction: 36 weeks and 0 days gives
                            ' 252 days and, if that is within PrematurityDaysLimit, a birthday
                            ' moved 28 days later.
                            If conversionFactor <= PrematurityDaysLimit Then
                                Dim Diff As Integer = 280 - conversionFactor   '280 total days in 40 weeks, conversionFactor is the member's current gestation physical days 
                                Bday = participant.Member.DateOfBirth.AddDays(Diff) 'adds parameter days to 40 weeks 
                            End If
                            ' A corrected birthday on or after the measurement date leaves the
                            ' infant unscored.
                            If Bday < recentAnthropContact.MeasurementDate Then
                                Dim age As Double = WIC.Common.Utilities.GetAgeInMonths(Bday, recentAnthropContact.MeasurementDate)
                                If recentAnthropContact.MeasurementDate >= newRiskFactorMinAge.Date AndAlso recentAnthropContact.WasRecumbent Then
                                    Dim whoCalculator As New WhoStatisticsCalculator
                                    Dim anthropStatisticsWHO As WhoStatisticsCalculator.AnthropStatistics
                                    height = WhoStatisticsCalculator.InchesToCm(recentAnthropContact.LengthInches + recentAnthropContact.LengthEighths * 0.125)
                                    weight = WhoStatisticsCalculator.LbsToKg(recentAnthropContact.WeightPounds + (recentAnthropContact.WeightOunces * 0.0625))
                                    anthropStatisticsWHO = whoCalculator.GetStatistics(age, Me.GetGenderType(participant), height, weight).AnthropStatistics
                                    weightForHeightWho = System.Math.Round(anthropStatisticsWHO.HeightForAgePercent, 2)
                                    ' The WHO test and its 5.0 and 2.3 defaults match the infant
                                    ' check; the rounded value is compared, while the unrounded
                                    ' value decides this > 0 test.
                                    If anthropStatisticsWHO.HeightForAgePercent > 0 Then
                                        riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "S")
                                        If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 1 AndAlso riskFactorThresholdList.Item(1).WHOFieldValue <> "" Then
                                            lowRA = riskFactorThresholdList.Item(1).WHOFieldValue
                                        Else
                                            lowRA = 5.0
                                        End If
                                        riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "H")
                                        If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 0 AndAlso riskFactorThresholdList.Item(0).WHOFieldValue <> "" Then
                                            highRA = riskFactorThresholdList.Item(0).WHOFieldValue
                                        Else
                                            highRA = 2.3
                                        End If
                                        If weightForHeightWho <= lowRA Then
                                            shouldAddRiskFactor = True
                                            If weightForHeightWho <= highRA And isOlderRiskFactorHighRisk Then
                                                AlreadyReported = True
                                            End If
                                        End If
                                    Else
                                        ' The 45 cm rule forces high risk here too, whatever the
                                        ' reference says.
                                        If height <= 45 Then
                                            shouldAddRiskFactor = True
                                            AlreadyReported = True
                                        End If
                                    End If
                                Else
                                    ' Recumbent infants measured before the cut-off reach neither
                                    ' calculator, so this sub never adds code 121 for them.
                                    If recentAnthropContact.WasRecumbent = False Then
                                        Dim cdcStatisticsCalculatorlDetails = New CdcStatisticsCalculator()
                                        Dim anthropStatisticsCDC As CdcStatisticsCalculator.AnthropStatistics
                                        height = CdcStatisticsCalculator.InchesToCm(recentAnthropContact.LengthInches + recentAnthropContact.LengthEighths * 0.125, False) 'In centimeters
                                        weight = CdcStatisticsCalculator.LbsToKg(recentAnthropContact.WeightPounds + recentAnthropContact.WeightOunces * 0.0625, False) 'In KGs
                                        anthropStatisticsCDC = (cdcStatisticsCalculatorlDetails.GetStatistics(age, Me.GetGenderType(participant), height, weight, Me.GetMeasurementPosition(participant))).AnthropStatistics
                                        weightForHeightPercent = System.Math.Round(anthropStatisticsCDC.HeightForAgePercent, 2)
                                        ' Here the rounded CDC percentile must be positive;
                                        ' otherwise the table fallback below is used.
                                        If weightForHeightPercent > 0 Then
                                            riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "S")
                                            If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 1 AndAlso riskFactorThresholdList.Item(1).FieldValue <> "" Then
                                                lowRA = riskFactorThresholdList.Item(1).FieldValue
                                            Else
                                                lowRA = 10.0
                                            End If
                                            riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "H")
                                            If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 0 AndAlso riskFactorThresholdList.Item(0).FieldValue <> "" Then
                                                highRA = riskFactorThresholdList.Item(0).FieldValue
                                            Else
                                                highRA = 5.0
                                            End If
                                            If weightForHeightPercent <= lowRA Then
                                                shouldAddRiskFactor = True
                                                If weightForHeightPercent <= highRA And isOlderRiskFactorHighRisk Then
                                                    AlreadyReported = True
                                                End If
                                            End If
                                        Else
                                            ' This fallback scan matches Me.mAgeInMonths against
                                            ' AgeMonths and stops at the first row whose
                                            ' Percentile10 the length does not exceed.
                                            For indexCounter = 0 To lengthWeightAgesList.Count - 1
                                                If lengthWeightAgesList.Item(indexCounter).AgeMonths = Me.mAgeInMonths Then
                                                    If heightInInches <= lengthWeightAgesList.Item(indexCounter).Percentile10 Then
                                                        shouldAddRiskFactor = True
                                                        If heightInInches <= lengthWeightAgesList.Item(indexCounter).Percentile5 And isOlderRiskFactorHighRisk Then AlreadyReported = True
                                                        Exit For
                                                    End If
                                                End If
                                            Next
                                        End If
                                        lengthWeightAgesList = Nothing
                                    End If
                                End If
                            End If
                        ElseIf recentAnthropContact.WasRecumbent = False Then
                            ' This branch covers participants of 24 months or more measured
                            ' standing; those measured lying down get no score. The cut-offs are
                            ' read before the calculation and default to 10.0 and 5.0.
                            riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "S")
                            If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 1 AndAlso riskFactorThresholdList.Item(1).FieldValue <> "" Then
                                lowRA = riskFactorThresholdList.Item(1).FieldValue
                            Else
                                lowRA = 10.0
                            End If
                            riskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode121, participant, "H")
                            If Not riskFactorThresholdList Is Nothing AndAlso riskFactorThresholdList.Count > 0 AndAlso riskFactorThresholdList.Item(0).FieldValue <> "" Then
                                highRA = riskFactorThresholdList.Item(0).FieldValue
                            Else
                                highRA = 5.0
                            End If
                            Dim cdcStatisticsCalculatorlDetails As CdcStatisticsCalculator = New CdcStatisticsCalculator()
                            Dim anthropStatisticsCDC As CdcStatisticsCalculator.AnthropStatistics
                            ' Age uses the real birth date here, because no prematurity correction
                            ' applies at 24 months or more.
                            Dim AgeInNumber As Double = WIC.Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, recentAnthropContact.MeasurementDate)
                            height = CdcStatisticsCalculator.InchesToCm(recentAnthropContact.LengthInches + recentAnthropContact.LengthEighths * 0.125, False) 'In centimeters
                            weight = CdcStatisticsCalculator.LbsToKg(recentAnthropContact.WeightPounds + recentAnthropContact.WeightOunces * 0.0625, False)
                            anthropStatisticsCDC = cdcStatisticsCalculatorlDetails.GetStatistics(AgeInNumber, Me.GetGenderType(participant), height, weight, Me.GetMeasurementPosition(participant)).AnthropStatistics
                            weightForHeightPercent = System.Math.Round(anthropStatisticsCDC.HeightForAgePercent, 2)
                            ' The low cut-off is compared with < here, where the infant branches
                            ' use <=, and the height must not exceed MAX_HEIGHT_STANDING. With the
                            ' defaults, 10.0 does not qualify, 9.99 does, and 4.5 is high risk
                            ' when the reference is. There is no > 0 test, so a percentile of 0
                            ' also qualifies.
                            If weightForHeightPercent < lowRA AndAlso height <= Me.MAX_HEIGHT_STANDING Then
                                shouldAddRiskFactor = True
                                If weightForHeightPercent <= highRA And height <= Me.MAX_HEIGHT_STANDING And isOlderRiskFactorHighRisk Then
                                    AlreadyReported = True
                                End If
                            End If
                            cdcStatisticsCalculatorlDetails = Nothing
                            anthropStatisticsCDC = Nothing
                        End If
                    End If
                End If
            End If
        End If
        ' AlreadyReported serves as the high-risk flag, whichever branch set it.
        If shouldAddRiskFactor Then
            Me.AddRiskFactor(RiskFactorCode121, AlreadyReported, participant, "")

        End If
    End Sub
    ''' <summary>
    ''' Scores weight for a child contact. It may add code 103 when the score is at or below a low
    ''' cut-off, and from 24 months either code 113 when the score reaches obeseRA or, failing that,
    ''' code 114 when the BMI percentile lies between a second cut-off and obeseRA. The score is
    ''' computed before RiskFactorCanBeSystemAssigned is asked, once per code.
    ''' </summary>
    Private Sub CheckWeightOfChild(ByVal participant As Participant)

        ' The score and the inch and pound totals are Single, while the calculators receive Double
        ' height and weight.
        Dim weightForHeightPercent As Single = 0.0
        Dim anthropStatisticsCDC As CdcStatisticsCalculator.AnthropStatistics
        Dim bmiStatisticsCDC As CdcStatisticsCalculator.BmiStatistics
        Dim recentAnthropContact As AnthropContact
        Dim heightInInches As Single
        Dim weightInOunces As Single
        Dim age As Double
        Dim highRA As Double = 0.0
        Dim lowRA As Double = 0.0
        Dim obeseRA As Double = 0.0
        Dim RiskFactorThresholdList As RiskFactorThresholds
        Dim isOlderRiskFactorHighRisk As Boolean
        Dim isNewRiskFactorHighRisk As Boolean
        Dim LMPInstallationDtTbl As DataSet
        Dim height As Double
        Dim weight As Double
        Dim newRiskFactorMinAge As Date
        Dim isRFBeingAdded As Boolean

        If ChildAvailable(participant) And AnthropContactAvailable(participant, 60) Then
            recentAnthropContact = participant.AnthropContacts.GetRecentAnthropcontact()
            If Not recentAnthropContact Is Nothing Then
                ' Inches plus eighths and pounds plus ounces/16 are totalled here; for example, 20
                ' pounds 8 ounces gives 20.5.
                heightInInches = recentAnthropContact.LengthInches + recentAnthropContact.LengthEighths / 8.0
                weightInOunces = recentAnthropContact.WeightPounds + recentAnthropContact.WeightOunces / 16.0
                newRiskFactorMinAge = #12/31/9999#
                LMPInstallationDtTbl = New DataSet
                Dim versionManager = New Utilities.SystemManager()
                LMPInstallationDtTbl = versionManager.GetDatabaseVersionTable("2.16.00")
                If LMPInstallationDtTbl.Tables(0).Rows.Count > 0 Then
                    ' The first version row's creation time becomes the WHO cut-off; without a
                    ' row, the cut-off stays at the largest Date and the CDC branch is used.
                    newRiskFactorMinAge = CDate(LMPInstallationDtTbl.Tables(0).Rows(0).Item("CreateDttm"))
                End If
                ' Age uses the real birth date, and this check applies no prematurity correction.
                age = WIC.Common.Utilities.GetAgeInMonths(participant.Member.DateOfBirth, recentAnthropContact.MeasurementDate)
                height = 0
                weight = 0
                ' A contact whose length total or weight total equals 99 is skipped entirely, so
                ' none of the three codes is added.
                If Not heightInInches = 99 And Not weightInOunces = 99 Then
                    ' WHO weight-for-height is used only for recumbent contacts under 24 months
                    ' dated on or after the cut-off; every other contact uses CDC.
                    If recentAnthropContact.MeasurementDate >= newRiskFactorMinAge.Date AndAlso recentAnthropContact.WasRecumbent AndAlso age < 24 Then
                        Dim wboStatisticsCalculator As New WhoStatisticsCalculator
                        Dim anthropStatisticsWBO As WhoStatisticsCalculator.AnthropStatistics
                        height = WhoStatisticsCalculator.InchesToCm(recentAnthropContact.LengthInches + recentAnthropContact.LengthEighths * 0.125)
                        weight = WhoStatisticsCalculator.LbsToKg(recentAnthropContact.WeightPounds + (recentAnthropContact.WeightOunces * 0.0625))
                        anthropStatisticsWBO = wboStatisticsCalculator.GetStatistics(age, Me.GetGenderType(participant), height, weight).AnthropStatistics
                        weightForHeightPercent = System.Math.Round(anthropStatisticsWBO.WeightForHeightPercent, 2) 'Per Defect 3207.  Round.
                        ' WHO cut-offs for code 103 come from Item(1) of "S" and Item(0) of "H",
                        ' defaulting to 5.0 and 2.3.
                        RiskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode103, participant, "S")
                        If Not RiskFactorThresholdList Is Nothing AndAlso RiskFactorThresholdList.Count > 1 AndAlso RiskFactorThresholdList.Item(1).WHOFieldValue <> "" Then
                            lowRA = RiskFactorThresholdList.Item(1).WHOFieldValue
                        Else
                            lowRA = 5.0
                        End If
                        RiskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode103, participant, "H")
                        If Not RiskFactorThresholdList Is Nothing AndAlso RiskFactorThresholdList.Count > 0 AndAlso RiskFactorThresholdList.Item(0).WHOFieldValue <> "" Then
                            highRA = RiskFactorThresholdList.Item(0).WHOFieldValue
                        Else
                            highRA = 2.3
                        End If
                    Else
                        Dim cdcStatisticsCalculatorlDetails As New CdcStatisticsCalculator
                        height = CdcStatisticsCalculator.InchesToCm(recentAnthropContact.LengthInches + recentAnthropContact.LengthEighths * 0.125, False) 'In centimeters
                        weight = CdcStatisticsCalculator.LbsToKg(recentAnthropContact.WeightPounds + recentAnthropContact.WeightOunces * 0.0625, False) 'In KGs
                        anthropStatisticsCDC = (cdcStatisticsCalculatorlDetails.GetStatistics(age, Me.GetGenderType(participant), height, weight, Me.GetMeasurementPosition(participant))).AnthropStatistics
                        ' Both CDC weight-for-height and BMI statistics are computed here; the BMI
                        ' result is reused further down for code 114.
                        bmiStatisticsCDC = cdcStatisticsCalculatorlDetails.GetBmiStatistics(age, Me.GetGenderType(participant), height, weight)
                        ' Under 24 months the CDC weight-for-height percentile is the score. From
                        ' 24 months, a standing contact uses the BMI percentile and a recumbent
                        ' one is given 100, which stays above any low cut-off under 100, so code
                        ' 103 is not added for it.
                        If age < 24 Then
                            weightForHeightPercent = System.Math.Round(anthropStatisticsCDC.WeightForHeightPercent, 2)
                        Else
                            If recentAnthropContact.WasRecumbent = False Then
                                weightForHeightPercent = System.Math.Round(bmiStatisticsCDC.BmiPercent, 2)
                            Else
                                weightForHeightPercent = 100
                            End If
                        End If

                        ' CDC cut-offs for code 103 default to 10.0 and 5.0.
                        RiskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode103, participant, "S")
                        If Not RiskFactorThresholdList Is Nothing AndAlso RiskFactorThresholdList.Count > 1 AndAlso RiskFactorThresholdList.Item(1).FieldValue <> "" Then
                            lowRA = RiskFactorThresholdList.Item(1).FieldValue
                        Else
                            lowRA = 10.0
                        End If
                        RiskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode103, participant, "H")
                        If Not RiskFactorThresholdList Is Nothing AndAlso RiskFactorThresholdList.Count > 0 AndAlso RiskFactorThresholdList.Item(0).FieldValue <> "" Then
                            highRA = RiskFactorThresholdList.Item(0).FieldValue
                        Else
                            highRA = 5.0
                        End If
                    End If
                    ' A negative score skips code 103 but not the checks for 24 months and older
                    ' that follow.
                    If weightForHeightPercent >= 0 Then
                        If RiskFactorCanBeSystemAssigned(RiskFactorCode103, participant) Then
                            ' Example with the CDC defaults: a score of 7.2 adds code 103 without
                            ' high risk, while 3.9 adds it as high risk only when the reference is
                            ' high risk.
                            If weightForHeightPercent <= lowRA Then
                                isOlderRiskFactorHighRisk = Me.IsRiskFactorReferenceHighRisk(RiskFactorCode103, participant)
                                If weightForHeightPercent <= highRA AndAlso isOlderRiskFactorHighRisk Then
                                    isNewRiskFactorHighRisk = True
                                Else
                                    isNewRiskFactorHighRisk = False
                                End If

                                Me.AddRiskFactor(RiskFactorCode103, isNewRiskFactorHighRisk, participant, "")
                            End If
                        End If
                    End If
                    ' This block runs only at 24 months or more, which always took the CDC branch
                    ' above, so bmiStatisticsCDC is set before the code 114 check reads it.
                    If age >= 24 Then
                        ' From 24 to 36 months with a Recumbent position, the score is zeroed so
                        ' it cannot reach a positive obeseRA, and code 113 is not added.
                        If age <= 36 AndAlso Me.GetMeasurementPosition(participant) = CdcStatisticsCalculator.MeasurementStyleEnum.Recumbent Then weightForHeightPercent = 0
                        isRFBeingAdded = False
                        If RiskFactorCanBeSystemAssigned(RiskFactorCode113, participant) Then
                            RiskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode113, participant, "H")
                            If Not RiskFactorThresholdList Is Nothing AndAlso RiskFactorThresholdList.Count > 0 AndAlso RiskFactorThresholdList.Item(0).FieldValue <> "" Then
                                obeseRA = RiskFactorThresholdList.Item(0).FieldValue
                            Else
                                ' The cut-off for code 113 comes from Item(0) of the "H" list and
                                ' defaults to 95.
                                obeseRA = 95
                            End If
                            ' Example: a score of 96.4 is at or above 95, so code 113 is added and
                            ' isRFBeingAdded then blocks code 114.
                            If weightForHeightPercent >= obeseRA Then
                                isNewRiskFactorHighRisk = Me.IsRiskFactorReferenceHighRisk(RiskFactorCode113, participant)
                                Me.AddRiskFactor(RiskFactorCode113, isNewRiskFactorHighRisk, participant, "")
                                isRFBeingAdded = True
                            End If
                        End If
                        ' Code 114 is considered only when code 113 was not added in this call and
                        ' the measurement position is Standing; And evaluates all three
                        ' conditions.
                        If RiskFactorCanBeSystemAssigned(RiskFactorCode114, participant) And isRFBeingAdded = False And Me.GetMeasurementPosition(participant) = CdcStatisticsCalculator.MeasurementStyleEnum.Standing Then
                            ' The score is re-read from the BMI percentile, replacing the value
                            ' used for code 113.
                            weightForHeightPercent = System.Math.Round(bmiStatisticsCDC.BmiPercent, 2)
                            RiskFactorThresholdList = Me.GetRiskFactorThresholds(RiskFactorCode114, participant, "S")
                            ' The lower cut-off for code 114 comes from Item(0) of the "S" list
                            ' and defaults to 85.
                            If Not RiskFactorThresholdList Is Nothing AndAlso RiskFactorThresholdList.Count > 0 AndAlso RiskFactorThresholdList.Item(0).FieldValue <> "" Then
                                lowRA = RiskFactorThresholdList.Item(0).FieldValue
                            Else
                                lowRA = 85
                            End If
                            ' Example with the defaults 85 and 95: 88.0 adds code 114, while 95.0
                            ' does not because it is not below obeseRA.
                            If weightForHeightPercent >= lowRA And weightForHeightPercent < obeseRA Then
                                isOlderRiskFactorHighRisk = Me.IsRiskFactorReferenceHighRisk(RiskFactorCode114, participant)
                                Me.AddRiskFactor(RiskFactorCode114, isOlderRiskFactorHighRisk, participant, "")
                            End If
                        End If

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other checks here, this one is Public. It adds code 359 when the participant's
    ''' postpartum record shows a C-section; with no postpartum record, nothing is added.
    ''' </summary>
    Public Sub CheckForRecentMajorSurgery(ByVal participant As Participant)

        Dim shouldAddRiskFactor As Boolean = False
        Dim isHighRisk As Boolean

        If RiskFactorCanBeSystemAssigned(RiskFactorCode359, participant) Then
            If Not participant.Postpartum Is Nothing Then
                If participant.Postpartum.HadCSection Then shouldAddRiskFactor = True
            End If
            If shouldAddRiskFactor Then
                ' The high-risk flag comes from the code's reference data only.
                isHighRisk = Me.IsRiskFactorReferenceHighRisk(RiskFactorCode359, participant)
                Me.AddRiskFactor(RiskFactorCode359, isHighRisk, participant, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds code 337 when any postpartum infant's total weight reaches nine times OnePoundInOunces;
    ''' the first such infant ends the scan.
    ''' </summary>
    Private Sub CheckForHistoryOfBirthLowForGestationalAge(ByVal participant As Participant)
        Dim shouldAddRiskFactor As Boolean
        Dim isHighRisk As Boolean

        If RiskFactorCanBeSystemAssigned(RiskFactorCode337, participant) Then
            shouldAddRiskFactor = False

            ' PostpartumInfantInfoAvailable gates the loop, so without usable infant information
            ' nothing is added.
            If Me.PostpartumInfantInfoAvailable(participant) Then
                ' Each infant's weight in ounces is WeightOunces plus WeightPounds times
                ' OnePoundInOunces. For example, 9 pounds 0 ounces gives exactly nine times
                ' OnePoundInOunces and counts, since the test is >=.
                For Each infant As PostPartumInfant In participant.PostPartumInfants
                    'check total weight in ounces
                    If infant.WeightOunces + infant.WeightPounds * OnePoundInOunces >= OnePoundInOunces * 9 Then
                        shouldAddRiskFactor = True
                        Exit For
                    End If
                Next
            End If

            ' Code 337 is added at most once, however many infants qualify, with its high-risk
            ' flag taken from the reference.
            If shouldAddRiskFactor Then
                isHighRisk = Me.IsRiskFactorReferenceHighRisk(RiskFactorCode337, participant)
                Me.AddRiskFactor(RiskFactorCode337, isHighRisk, participant, "")
            End If
        End If
    End Sub


End Class
