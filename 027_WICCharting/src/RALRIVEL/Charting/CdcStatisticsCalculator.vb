' Computes growth-chart statistics for a child from age in months, sex, height and weight:
' z-scores and percentiles for weight-for-age, weight-for-height or weight-for-length,
' height-for-age or length-for-age, and BMI-for-age. Each public entry point hands its inputs to a
' private Calc routine. That routine checks a fixed range, loads the reference table for the sex,
' finds or interpolates the L, M and S values at the given age or height, and converts the
' measurement with CalcZandC. Reference tables are fetched through one LocalReferenceData instance
' and cached per table together with the sex they were loaded for, so calls for the same sex reuse
' them and a change of sex reloads. A z-score or percentile that is out of range or fails to
' compute is reported as -1.
Option Explicit On

Imports WIC.Charting
Imports DRALENIA.BPDS.DataAccess
Imports RALRIVEL.LocalCache

Namespace Global.WIC.Charting
Public Class CdcStatisticsCalculator

#Region "Data Members"

    ''' <summary>
    ''' Weight bounds in kilograms; a weight must be above MinWeight and at most MaxWeight, so zero
    ''' and negative weights are rejected.
    ''' </summary>
    Const MaxWeight As Double = 400.0#
    Const MinWeight As Double = 0.0#

    ''' <summary>
    ''' Age range used by weight-for-age; BMI-for-age keeps this upper bound but takes
    ''' MinAgeStanding as its lower bound.
    ''' </summary>
    Const MaxAgeInMonths As Double = 240.0# ' 20 years in months
    Const MinAgeInMonths As Double = 0.0#

    ''' <summary>
    ''' Height ranges in centimetres, both inclusive: standing weight-for-height accepts 77 to
    ''' 121.5, and recumbent weight-for-length and length-for-age accept 45 to 103.5.
    ''' </summary>
    Const MinHeightStanding As Double = 77.0#
    Const MaxHeightStanding As Double = 121.5#
    Const MinHeightRecumbent As Double = 45.0#
    Const MaxHeightRecumbent As Double = 103.5#

    ''' <summary>
    ''' Age ranges in months: length-for-age accepts 0 to 36.5 (its check uses MinAgeInMonths for
    ''' the lower bound), while standing height-for-age starts at 24, so ages 24 to 36.5 fit either
    ''' measurement style.
    ''' </summary>
    Const MinAgeRecumbent As Double = 0.0#
    Const MaxAgeRecumbent As Double = 36.5#
    Const MinAgeStanding As Double = 24.0#
    Const MaxAgeStanding As Double = 240.0#

    ''' <summary>
    ''' Sentinel written into both z-score and percentile outputs when a statistic cannot be
    ''' computed; since -1 is also a possible real z-score, only the percentile field tells an
    ''' undefined result apart.
    ''' </summary>
    Const ValueUndefined As Double = -1.0#
    Const ValueFixed As Integer = 999

    ''' <summary>
    ''' Reference-data source shared by all six table loaders of this instance.
    ''' </summary>
    Private mLocRefData As LocalReferenceData = New LocalReferenceData()

#End Region

#Region "Enumerations/Structures"

    ''' <summary>
    ''' Anthropometric results filled in by GetAnthropStatistics, with percentiles on a 0 to 99.99
    ''' scale rather than fractions. The fields are Double while the Calc routines write Single
    ''' values through ByRef, so Visual Basic copies each result back with widening after the call.
    ''' </summary>
    Structure AnthropStatistics

        ''' <summary>
        ''' Stores the weight only so WeightForHeightPercentString can suppress output when no
        ''' weight was given.
        ''' </summary>
        Sub New(massInKilograms As Double)
            massInKg = massInKilograms
        End Sub

        Private massInKg As Double
        ''' <summary>
        ''' Divides the percentile by 100 because the percent format multiplies by 100: 50 becomes
        ''' 0.5 and prints as 50.00%. Returns an empty string when the weight is not positive or the
        ''' percentile is zero or the -1 sentinel.
        ''' </summary>
        Public Function WeightForHeightPercentString(Optional formatString As String = "0.00%") As String
            If massInKg <= 0 OrElse WeightForHeightPercent <= 0 Then
                Return String.Empty
            End If

            Return Format(WeightForHeightPercent / 100, formatString)
        End Function

        Dim HeightForAgePercent As Double

        Dim WeightForHeightPercent As Double

        Dim WeightForAgePercent As Double

        Dim HeightForAgeZScore As Double

        Dim WeightForHeightZScore As Double

        Dim WeightForAgeZScore As Double

        Dim HeightForAgePercentOfMedian As Double

        Dim WeightForHeightPercentOfMedian As Double

        Dim WeightForAgePercentOfMedian As Double

    End Structure


    ''' <summary>
    ''' BMI rounded to one decimal, with its BMI-for-age z-score and percentile; Bmi is 0 and the
    ''' other two are -1 when height or weight is not positive.
    ''' </summary>
    Public Structure BmiStatistics

        Dim Bmi As Double

        Dim BmiZScore As Double

        Dim BmiPercent As Double


    End Structure

    Public Structure CdcStatistics

        Dim AnthropStatistics As AnthropStatistics

        Dim BmiStatistics As BmiStatistics


    End Structure

    ''' <summary>
    ''' Values 1 and 2 are passed as integers to the Sex filter of every reference-table query; the
    ''' alias names map to the same two values.
    ''' </summary>
    Public Enum GenderTypeEnum
        gtMale = 1
        Male = gtMale
        Boy = gtMale
        gtFemale = 2
        Female = gtFemale
        Girl = gtFemale
    End Enum


    ''' <summary>
    ''' msStanding is 0 and msRecumbent is 1; GetAnthropStatistics treats any value other than
    ''' msRecumbent as standing.
    ''' </summary>
    Public Enum MeasurementStyleEnum
        msStanding
        Standing = msStanding
        msRecumbent
        Recumbent = msRecumbent
    End Enum
#End Region

#Region "Public Member Functions"
    ''' <summary>
    ''' Runs the anthropometric and BMI calculations for one set of inputs and returns both in one
    ''' structure; table-loading errors from either part reach the caller.
    ''' </summary>
    Public Function GetStatistics(ageInMonths As Double, _
                                  genderType As GenderTypeEnum, _
                                  heightInCm As Double, _
                                  weightInKgs As Double, _
                                  measurementStyle As MeasurementStyleEnum) _
                                  As CdcStatistics

        Try

            Dim CdcStats As New CdcStatistics

            CdcStats.AnthropStatistics = GetAnthropStatistics(ageInMonths, genderType, heightInCm, weightInKgs, measurementStyle)
            CdcStats.BmiStatistics = GetBmiStatistics(ageInMonths, genderType, heightInCm, weightInKgs)

            Return CdcStats
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' BMI is weight divided by the square of height in metres, rounded to one decimal with
    ''' Math.Round, which rounds halves to even by default. Example: 20 kg at 110 cm gives 20 / 1.21
    ''' = 16.53, stored as 16.5.
    ''' </summary>
    Public Function GetBmiStatistics(ageInMonths As Double, _
                                     genderType As GenderTypeEnum, _
                                     heightInCm As Double, _
                                     weightInKgs As Double) _
                                     As BmiStatistics
        Try
            Dim bmiStat As New BmiStatistics

            If weightInKgs > 0 And heightInCm > 0 Then
                bmiStat.Bmi = Math.Round(weightInKgs / ((heightInCm / 100) * (heightInCm / 100)), 1)
            Else
                ' Without a positive weight and height no BMI exists, so the outputs are set to 0
                ' and the -1 sentinel here instead of by CalcBmiForAge.
                bmiStat.Bmi = 0
                bmiStat.BmiPercent = ValueUndefined
                bmiStat.BmiZScore = ValueUndefined
            End If

            ' Calc BMI
            If bmiStat.Bmi > 0 Then
                ' CalcBmiForAge overwrites both outputs, with -1 if the age is outside 24 to 240
                ' months.
                CalcBmiForAge(genderType, bmiStat.Bmi, ageInMonths, bmiStat.BmiZScore, bmiStat.BmiPercent)
            End If

            Return bmiStat
        Catch ex As Exception
            Throw ex

        End Try
    End Function

    ''' <summary>
    ''' Weight-for-age is computed for either measurement style; the style picks between the length
    ''' tables (recumbent) and the height tables (standing) for the other two statistics.
    ''' </summary>
    Public Function GetAnthropStatistics(ageInMonths As Double, _
                                         genderType As GenderTypeEnum, _
                                         heightInCm As Double, _
                                         weightInKgs As Double, _
                                         measurementStyle As MeasurementStyleEnum) _
                                         As AnthropStatistics

        Try
            Dim anthropStats As New AnthropStatistics(weightInKgs)

            CalcWeightForAge(genderType, _
                             weightInKgs, _
                             ageInMonths, _
                             anthropStats.WeightForAgeZScore, _
                             anthropStats.WeightForAgePercent)

            ' Recumbent uses the weight-for-length table over lengths of 45 to 103.5 cm; standing
            ' uses the weight-for-height table over 77 to 121.5 cm.
            If measurementStyle = MeasurementStyleEnum.msRecumbent Then
                CalcRecumbentHeightForWeight(genderType, _
                                             heightInCm, _
                                             weightInKgs, _
                                             anthropStats.WeightForHeightZScore, _
                                             anthropStats.WeightForHeightPercent)
            Else
                CalcStandingHeightForWeight(genderType, _
                                            heightInCm, _
                                            weightInKgs, _
                                            anthropStats.WeightForHeightZScore, _
                                            anthropStats.WeightForHeightPercent)

            End If

            If measurementStyle = MeasurementStyleEnum.msRecumbent Then
                CalcRecumbentHeightForAge(genderType, _
                                          heightInCm, _
                                          ageInMonths, _
                                          anthropStats.HeightForAgeZScore, _
                                          anthropStats.HeightForAgePercent)
            Else
                ' The standing path narrows the height to Single before the call, while the
                ' recumbent path narrows it inside its routine.
                CalcStandingHeightForAge(genderType, _
                                         CSng(heightInCm), _
                                         ageInMonths, _
                                         anthropStats.HeightForAgeZScore, _
                                         anthropStats.HeightForAgePercent)

            End If

            Return anthropStats
        Catch ex As Exception
            Throw ex

        End Try
    End Function

#End Region 'Public Member Functions

#Region "Private Member Functions"

    ''' <summary>
    ''' Accepts ages of 0 to 240 months and weights above 0 up to 400 kg. It interpolates L, M and S
    ''' by age from the weight-for-age table for the sex, then writes the z-score and percentile. On
    ''' out-of-range input or a failed conversion, both outputs become -1.
    ''' </summary>
    Private Sub CalcWeightForAge(genderType As GenderTypeEnum, _
                                weightInKgs As Double, _
                                ageInMonths As Double, _
                                ByRef zScore As Single, _
                                ByRef percentage As Single)

        Dim retVal As Boolean
        Dim L As Single
        Dim M As Single
        Dim S As Single

        If ageInMonths >= MinAgeInMonths And ageInMonths <= MaxAgeInMonths And _
           weightInKgs > MinWeight And weightInKgs <= MaxWeight Then
            ' Must run before the lookup: it fills mWtAges for this sex, reusing the cached table
            ' when the sex matches.
            GetWtAgeData(genderType)
            GetProperValuesBasedOnAge(mWtAges, ageInMonths, L, M, S)
            retVal = CalcZandC(CSng(weightInKgs), L, M, S, zScore, percentage)
        Else
            retVal = False
        End If

        ' retVal stays False for out-of-range input and is False when CalcZandC fails; both cases
        ' leave the -1 sentinel.
        If Not retVal Then
            percentage = ValueUndefined
            zScore = ValueUndefined
        End If

    End Sub
    ''' <summary>
    ''' Weight against standing height: height 77 to 121.5 cm and weight above 0 up to 400 kg, with
    ''' L, M and S interpolated by height from the weight-for-height table.
    ''' </summary>
    Private Sub CalcStandingHeightForWeight(genderType As GenderTypeEnum, _
                                        heightInCm As Double, _
                                        weightInKgs As Double, _
                                        ByRef zScore As Single, _
                                        ByRef percentage As Single)

        Dim retVal As Boolean
        Dim L As Single
        Dim M As Single
        Dim S As Single

        If heightInCm >= MinHeightStanding And heightInCm <= MaxHeightStanding And _
           weightInKgs > MinWeight And weightInKgs <= MaxWeight Then
            GetWtHeightData(genderType)
            GetProperValuesBasedOnHeight(mWtHeights, CSng(heightInCm), L, M, S)
            retVal = CalcZandC(CSng(weightInKgs), L, M, S, zScore, percentage)
        Else
            retVal = False
        End If

        If Not retVal Then
            percentage = ValueUndefined
            zScore = ValueUndefined
        End If

    End Sub
    ''' <summary>
    ''' The table is searched by age; the height is only the measurement that CalcZandC converts to
    ''' a z-score.
    ''' </summary>
    Private Sub CalcStandingHeightForAge(genderType As GenderTypeEnum, _
                                     heightInCm As Single, _
                                     ageInMonths As Double, _
                                     ByRef zScore As Single, _
                                     ByRef percentage As Single)

        Dim retVal As Boolean
        Dim L As Single
        Dim M As Single
        Dim S As Single

        ' Height-for-age accepts 24 to 240 months and any positive height. The height arrives as
        ' Single, so the comparisons are made at single precision.
        If ageInMonths >= MinAgeStanding And ageInMonths <= MaxAgeStanding And _
           heightInCm > 0 Then
            GetHtAgeData(genderType)
            GetProperValuesBasedOnAge(mHtAges, ageInMonths, L, M, S)
            retVal = CalcZandC(heightInCm, L, M, S, zScore, percentage)
        Else
            retVal = False
        End If

        If Not retVal Then
            percentage = ValueUndefined
            zScore = ValueUndefined
        End If

    End Sub

    ''' <summary>
    ''' Recumbent counterpart of CalcStandingHeightForWeight, using the weight-for-length table and
    ''' the 45 to 103.5 cm range.
    ''' </summary>
    Private Sub CalcRecumbentHeightForWeight(genderType As GenderTypeEnum, _
                                         heightInCm As Double, _
                                         weightInKgs As Double, _
                                         ByRef zScore As Single, _
                                         ByRef percentage As Single)

        Dim retVal As Boolean
        Dim L As Single
        Dim M As Single
        Dim S As Single

        If heightInCm >= MinHeightRecumbent And heightInCm <= MaxHeightRecumbent And _
           weightInKgs > MinWeight And weightInKgs <= MaxWeight Then
            GetWtLengthData(genderType)
            GetProperValuesBasedOnHeight(mWtLengths, CSng(heightInCm), L, M, S)
            retVal = CalcZandC(CSng(weightInKgs), L, M, S, zScore, percentage)
        Else
            retVal = False
        End If

        If Not retVal Then
            percentage = ValueUndefined
            zScore = ValueUndefined
        End If

    End Sub

    ''' <summary>
    ''' Length-for-age requires an age of 0 to 36.5 months and a length of 45 to 103.5 cm; L, M and
    ''' S come from the length-for-age table by age.
    ''' </summary>
    Private Sub CalcRecumbentHeightForAge(genderType As GenderTypeEnum, _
                                           heightInCm As Double, _
                                         ageInMonths As Double, _
                                         ByRef zScore As Single, _
                                         ByRef percentage As Single)

        Dim retVal As Boolean
        Dim L As Single
        Dim M As Single
        Dim S As Single

        If ageInMonths >= MinAgeInMonths And ageInMonths <= MaxAgeRecumbent And _
           heightInCm >= MinHeightRecumbent And heightInCm <= MaxHeightRecumbent Then
            GetLgthAgeData(genderType)
            GetProperValuesBasedOnAge(mLgthAges, ageInMonths, L, M, S)
            retVal = CalcZandC(CSng(heightInCm), L, M, S, zScore, percentage)
        Else
            retVal = False
        End If

        If Not retVal Then
            percentage = ValueUndefined
            zScore = ValueUndefined
        End If

    End Sub

    ''' <summary>
    ''' Accepts ages of 24 to 240 months and puts no bound on the BMI itself beyond the positive
    ''' check in GetBmiStatistics.
    ''' </summary>
    Private Sub CalcBmiForAge(genderType As GenderTypeEnum, _
                              bmiValue As Double, _
                              ageInMonths As Double, _
                              ByRef zScore As Single, _
                              ByRef percentage As Single)

        Dim retVal As Boolean
        Dim L As Single
        Dim M As Single
        Dim S As Single

        If ageInMonths >= MinAgeStanding And ageInMonths <= MaxAgeInMonths Then
            GetBmiAgeData(genderType)
            GetProperValuesBasedOnAge(mBmiAges, ageInMonths, L, M, S)
            retVal = CalcZandC(CSng(bmiValue), L, M, S, zScore, percentage)
        Else
            retVal = False
        End If

        If Not retVal Then
            percentage = ValueUndefined
            zScore = ValueUndefined
        End If

    End Sub

    ''' <summary>
    ''' Converts a measurement to a z-score with z = ((X / M)^L - 1) / (L * S), then to a percentile
    ''' through ConvertZtoP. Example: a measurement equal to M gives (1 - 1) / (L * S) = 0, whose
    ''' percentile is about 50. Percentiles are capped at 99.99 with no matching floor, and any
    ''' exception returns False so the caller writes -1.
    ''' </summary>
    Private Function CalcZandC(measurement As Single, _
                               L As Single, _
                               M As Single, _
                               S As Single, _
                               ByRef zScore As Single, _
                               ByRef percentage As Single) As Boolean

        Try
            zScore = CSng((((measurement / M) ^ L) - 1) / (L * S))
            percentage = CSng(100 * ConvertZtoP(zScore))
            If percentage > 99.99 Then
                percentage = 99.99
            End If

            Return True

        Catch ex As Exception
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Computes the cumulative probability for |Z| as 1 minus the normal density at |Z| times a
    ''' fifth-degree polynomial in t = 1 / (1 + 0.2316419 |Z|). Example: Z = 0 gives t = 1, the
    ''' coefficients sum to 1.2533, and 0.39894 x 1.2533 is about 0.5, so the result is 0.5.
    ''' </summary>
    Public Function ConvertZtoP(Z As Double) As Double

        Dim x As Double = 0.0#
        Dim t As Double = 0.0#
        Dim value As Double = 0.0#

        x = Math.Abs(Z)
        t = 1 / (1 + 0.2316419 * x)
        value = 1 - 1 / Math.Sqrt(2.0 * _
                                  Convert.ToDouble(Math.PI.ToString())) * _
                                  Math.Exp(-(x * x) / 2.0) * _
                                  (0.31938153 * t - 0.356563782 * t * t + 1.781477937 * _
                                  (t ^ 3) - 1.821255978 * (t ^ 4) + 1.330274429 * (t ^ 5))

        ' value holds the probability for |Z|, so a negative Z takes its mirror image by symmetry:
        ' P(-z) = 1 - P(z).
        If Z < 0 Then
            Return 1.0# - value
        Else
            Return value
        End If
    End Function

    ''' <summary>
    ''' Loads the weight-for-age rows for one sex, ordered by age ascending, unless the cached table
    ''' already belongs to that sex. Web and SQL errors are rethrown unchanged. Any other error is
    ''' wrapped in a new Exception whose message names the table.
    ''' </summary>
    Private Sub GetWtAgeData(genderType As GenderTypeEnum)

        'Retrieve WtAge data if needed
        If mWtAges Is Nothing OrElse mWtAgesGender <> genderType Then
            Try
                Dim loadedWtAges As WtAges = New WtAges()

                Dim filter As Filters = New Filters()
                Dim fieldMappings As FieldMappings = Mapping.WtAgeMapping.GetMappings()

                ' Ascending order is required by GetProperValuesBasedOnAge, which takes the first
                ' row at or above the age and interpolates from the row before it.
                fieldMappings.OrderBy.Add("AgeMos", SortDirection.Ascending)

                filter.Add(New Filter("Sex", OperatorType.Equals, CInt(genderType)), ComparerType.And)

                mLocRefData.GetData(LocalReferenceData.TableEnum.WtAge, _
                                        fieldMappings, _
                                        loadedWtAges, _
                                        filter, _
                                        False)

                ' The cache and its sex are assigned only after a successful load, so a failed
                ' load leaves the previous table and sex in place.
                mWtAges = loadedWtAges
                mWtAgesGender = genderType

            Catch ex As Net.WebException

                Throw

            Catch ex As SqlClient.SqlException

                Throw

            Catch ex As Exception
                'DataMember could not retrieve the object
                Throw New Exception("Unable to load WtAge data: " & ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Same caching as GetWtAgeData for the weight-for-length table, ordered by length so
    ''' GetProperValuesBasedOnHeight can search it.
    ''' </summary>
    Private Sub GetWtLengthData(genderType As GenderTypeEnum)

        If mWtLengths Is Nothing OrElse mWtLengthsGender <> genderType Then
            Try
                Dim loadedWtLengths As WtLengths = New WtLengths()

                Dim filter As Filters = New Filters()
                Dim fieldMappings As FieldMappings = Mapping.WtLengthMapping.GetMappings()

                fieldMappings.OrderBy.Add("LengthCm", SortDirection.Ascending)

                filter.Add(New Filter("Sex", OperatorType.Equals, CInt(genderType)), ComparerType.And)

                mLocRefData.GetData(LocalReferenceData.TableEnum.WtLength, _
                                        fieldMappings, _
                                        loadedWtLengths, _
                                        filter, _
                                        False)

                mWtLengths = loadedWtLengths
                mWtLengthsGender = genderType

            Catch ex As Net.WebException

                Throw

            Catch ex As SqlClient.SqlException

                Throw

            Catch ex As Exception
                'DataMember could not retrieve the object
                Throw New Exception("Unable to load WtLength data: " & ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Weight-for-height loader; the standing and recumbent weight tables are cached separately, so
    ''' switching measurement style does not reload either.
    ''' </summary>
    Private Sub GetWtHeightData(genderType As GenderTypeEnum)

        If mWtHeights Is Nothing OrElse mWtHeightsGender <> genderType Then
            Try
                Dim loadedWtHeights As WtHeights = New WtHeights()

                Dim filter As Filters = New Filters()
                Dim fieldMappings As FieldMappings = Mapping.WtHeightMapping.GetMappings()

                fieldMappings.OrderBy.Add("HeightCm", SortDirection.Ascending)

                filter.Add(New Filter("Sex", OperatorType.Equals, CInt(genderType)), ComparerType.And)

                mLocRefData.GetData(LocalReferenceData.TableEnum.WtHeight, _
                                        fieldMappings, _
                                        loadedWtHeights, _
                                        filter, _
                                        False)

                mWtHeights = loadedWtHeights
                mWtHeightsGender = genderType

            Catch ex As Net.WebException

                Throw

            Catch ex As SqlClient.SqlException

                Throw

            Catch ex As Exception
                'DataMember could not retrieve the object
                Throw New Exception("Unable to load WtHeight data: " & ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Height-for-age loader, ordered by age; it reloads whenever the requested sex differs from
    ''' the cached one, so alternating sexes between calls fetches the table each time.
    ''' </summary>
    Private Sub GetHtAgeData(genderType As GenderTypeEnum)

        'Retrieve HtAge data if needed
        If mHtAges Is Nothing OrElse mHtAgesGender <> genderType Then
            Try
                Dim loadedHtAges As HtAges = New HtAges()

                Dim filter As Filters = New Filters()
                Dim fieldMappings As FieldMappings = Mapping.HtAgeMapping.GetMappings()

                fieldMappings.OrderBy.Add("AgeMos", SortDirection.Ascending)

                filter.Add(New Filter("Sex", OperatorType.Equals, CInt(genderType)), ComparerType.And)

                mLocRefData.GetData(LocalReferenceData.TableEnum.HtAge, _
                                        fieldMappings, _
                                        loadedHtAges, _
                                        filter, _
                                        False)

                mHtAges = loadedHtAges
                mHtAgesGender = genderType

            Catch ex As Net.WebException

                Throw

            Catch ex As SqlClient.SqlException

                Throw

            Catch ex As Exception
                'DataMember could not retrieve the object
                Throw New Exception("Unable to load WtAge data: " & ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Length-for-age loader with the same age ordering and per-sex caching.
    ''' </summary>
    Private Sub GetLgthAgeData(genderType As GenderTypeEnum)

        'Retrieve LgthAge data if needed
        If mLgthAges Is Nothing OrElse mLgthAgesGender <> genderType Then
            Try
                Dim loadedLgthAges As LgthAges = New LgthAges()

                Dim filter As Filters = New Filters()
                Dim fieldMappings As FieldMappings = Mapping.LgthAgeMapping.GetMappings()

                fieldMappings.OrderBy.Add("AgeMos", SortDirection.Ascending)

                filter.Add(New Filter("Sex", OperatorType.Equals, CInt(genderType)), ComparerType.And)

                mLocRefData.GetData(LocalReferenceData.TableEnum.LgthAge, _
                                        fieldMappings, _
                                        loadedLgthAges, _
                                        filter, _
                                        False)

                mLgthAges = loadedLgthAges
                mLgthAgesGender = genderType

            Catch ex As Net.WebException

                Throw

            Catch ex As SqlClient.SqlException

                Throw

            Catch ex As Exception
                'DataMember could not retrieve the object
                Throw New Exception("Unable to load LgthAge data: " & ex.Message)
            End Try

        End If

    End Sub


    ''' <summary>
    ''' BMI-for-age loader; like the others, it queries the source only when no table is cached or
    ''' the sex has changed.
    ''' </summary>
    Private Sub GetBmiAgeData(genderType As GenderTypeEnum)

        'Retrieve BmiAge data if needed
        If mBmiAges Is Nothing OrElse mBmiAgesGender <> genderType Then
            Try
                Dim loadedBmiAges As BmiAges = New BmiAges()

                Dim filter As Filters = New Filters()
                Dim fieldMappings As FieldMappings = Mapping.BmiAgeMapping.GetMappings()

                fieldMappings.OrderBy.Add("AgeMos", SortDirection.Ascending)

                filter.Add(New Filter("Sex", OperatorType.Equals, CInt(genderType)), ComparerType.And)

                mLocRefData.GetData(LocalReferenceData.TableEnum.BmiAge, _
                                    fieldMappings, _
                                    loadedBmiAges, _
                                    filter, _
                                    False)

                mBmiAges = loadedBmiAges
                mBmiAgesGender = genderType

            Catch ex As Net.WebException

                Throw

            Catch ex As SqlClient.SqlException

                Throw

            Catch ex As Exception
                'DataMember could not retrieve the object
                Throw New Exception("Unable to load BMI data: " & ex.Message)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Converts inches to centimetres at exactly 2.54 cm per inch, optionally rounded to one
    ''' decimal: 40 in gives 101.6 cm.
    ''' </summary>
    Public Shared Function InchesToCm(inches As Double, Optional round As Boolean = False) As Double
        If round Then
            Return Math.Round(inches * 2.54R, 1)
        Else
            Return inches * 2.54R
        End If
    End Function
    ''' <summary>
    ''' Divides by the number of pounds per kilogram; 44 lb gives 19.958 kg, or 20.0 when rounded to
    ''' one decimal.
    ''' </summary>
    Public Shared Function LbsToKg(pounds As Double, Optional round As Boolean = False) As Double
        If round Then
            Return Math.Round(pounds / 2.20462262184878R, 1)
        Else
            Return pounds / 2.20462262184878R
        End If
    End Function

    ''' <summary>
    ''' Finds L, M and S at an age in a table sorted by AgeMonths ascending, reading the items by
    ''' late binding. The loop stops at the first row whose age is at or above the requested age. An
    ''' exact match is used directly; otherwise values are interpolated between that row and the row
    ''' before it. Example with rows at 24 and 25 months and age 24.3: index lands on the 25 row and
    ''' L = L24 + 0.3 * (L25 - L24).
    ''' </summary>
    Private Sub GetProperValuesBasedOnAge(col As System.Collections.ArrayList, _
                                          ageInMonths As Double, _
                                          ByRef L As Single, _
                                          ByRef M As Single, _
                                          ByRef S As Single)

        Dim index As Integer

        Try
            'Find the appropriate L, M, S values
            For index = 0 To col.Count - 1
                If col.Item(index).AgeMonths >= ageInMonths Then
                    Exit For
                End If
            Next

            ' When every row is below the age, the loop ends with index equal to Count; clamping
            ' to the last row makes the interpolation extend the line through the last two rows
            ' beyond the table.
            If index = col.Count Then
                index = index - 1
            End If

            If col.Item(index).AgeMonths = ageInMonths Then
                S = col.Item(index).S
                M = col.Item(index).M
                L = col.Item(index).L
            Else
                L = InterpRoutine(col.Item(index - 1).AgeMonths, col.Item(index).AgeMonths, _
                                  col.Item(index - 1).L, col.Item(index).L, CSng(ageInMonths))
                M = InterpRoutine(col.Item(index - 1).AgeMonths, col.Item(index).AgeMonths, _
                                  col.Item(index - 1).M, col.Item(index).M, CSng(ageInMonths))
                S = InterpRoutine(col.Item(index - 1).AgeMonths, col.Item(index).AgeMonths, _
                                  col.Item(index - 1).S, col.Item(index).S, CSng(ageInMonths))
            End If

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Same search as GetProperValuesBasedOnAge but keyed on HeightCm; because the height is
    ''' Single, the exact-match test compares single-precision values.
    ''' </summary>
    Private Sub GetProperValuesBasedOnHeight(col As System.Collections.ArrayList, _
                                       heightInCm As Single, _
                                       ByRef L As Single, _
                                       ByRef M As Single, _
                                       ByRef S As Single)

        Dim index As Integer

        'Find the appropriate L, M, S values
        Try
            For index = 0 To col.Count - 1
                If col.Item(index).HeightCm >= heightInCm Then
                    Exit For
                End If
            Next

            If index = col.Count Then
                index = index - 1
            End If

            If col.Item(index).HeightCm = heightInCm Then
                S = col.Item(index).S
                M = col.Item(index).M
                L = col.Item(index).L
            Else
                L = InterpRoutine(col.Item(index - 1).HeightCm, col.Item(index).HeightCm, _
                                  col.Item(index - 1).L, col.Item(index).L, heightInCm)
                M = InterpRoutine(col.Item(index - 1).HeightCm, col.Item(index).HeightCm, _
                                  col.Item(index - 1).M, col.Item(index).M, heightInCm)
                S = InterpRoutine(col.Item(index - 1).HeightCm, col.Item(index).HeightCm, _
                                  col.Item(index - 1).S, col.Item(index).S, heightInCm)
            End If

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Linear interpolation: returns lowVar plus the fraction (actual - low) / (high - low) of the
    ''' gap highVar - lowVar. Example: low 24, high 25, actual 24.3, lowVar 1.0 and highVar 2.0 give
    ''' 1.3. An actual outside low to high extrapolates along the same line.
    ''' </summary>
    Private Function InterpRoutine(lowMeasurement As Single, _
                                   highMeasurement As Single, _
                                   lowVar As Double, _
                                   highVar As Double, _
                                   actualMeasurement As Single) As Single
        Try
            Return CSng(((actualMeasurement - lowMeasurement) * _
                    (highVar - lowVar) / _
                    (highMeasurement - lowMeasurement)) + lowVar)
        Catch ex As Exception
            Throw New Exception("Error while interpolating values: " & ex.Message)
        End Try
    End Function

#Region "Properties"

    ''' <summary>
    ''' Cached reference tables, one per statistic, each filled by its loader and read by the Calc
    ''' routines through the lookup helpers.
    ''' </summary>
    Private mWtAges As WtAges
    Private mWtLengths As WtLengths
    Private mWtHeights As WtHeights
    Private mHtAges As HtAges
    Private mLgthAges As LgthAges
    Private mBmiAges As BmiAges

    ''' <summary>
    ''' Sex each cached table was loaded for; it is compared on every call, so a table is reused
    ''' only for the same sex.
    ''' </summary>
    Private mWtAgesGender As GenderTypeEnum
    Private mWtLengthsGender As GenderTypeEnum
    Private mWtHeightsGender As GenderTypeEnum
    Private mHtAgesGender As GenderTypeEnum
    Private mLgthAgesGender As GenderTypeEnum
    Private mBmiAgesGender As GenderTypeEnum

#End Region
#End Region

End Class
End Namespace
