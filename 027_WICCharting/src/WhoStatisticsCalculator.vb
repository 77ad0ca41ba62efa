' Turns a child's age in months, sex, length in centimetres and weight in kilograms into z-scores
' and percentiles. GetAnthropStatistics runs three calculations, and each one follows the same
' steps: check input ranges, load the sex's table through a caching loader, find L, M and S by
' scanning sorted rows and interpolating, then score through CalcZandC and ConvertZtoP. The three
' collections and their sex fields are the only shared state.
#Region " Option Statements "

Option Explicit On

#End Region

#Region " Imports "

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache

#End Region

''' <summary>
''' Works out LMS z-scores and percentiles for weight-for-age, length-for-age and
''' weight-for-length. Each reference table is loaded on first use for a sex and then held until
''' another sex is asked for.
''' </summary>
Public Class WhoStatisticsCalculator

#Region " Constants "

    ''' <summary>
    ''' Bounds for the range checks in the Calc methods. All of them are inclusive, except that
    ''' weight must be strictly above MinWeight. Heights are in centimetres, weights in kilograms
    ''' and ages in months.
    ''' </summary>
    Private Const MaxWeight As Double = 400.0
    Private Const MinWeight As Double = 0.0
    Private Const MaxAgeInMonths As Double = 24.0
    Private Const MinAgeInMonths As Double = 0.0
    Private Const MinHeightRecumbent As Double = 45.0
    Private Const MaxHeightRecumbent As Double = 103.5
    Private Const MinAgeRecumbent As Double = 0.0
    Private Const MaxAgeRecumbent As Double = 24.0
    ''' <summary>
    ''' Written to both outputs when a calculation is skipped or fails. A successful percentile
    ''' never comes near -1, so a percentile of -1 marks a missing result.
    ''' </summary>
    Private Const ValueUndefined As Double = -1
    Private Const ValueFixed As Integer = 999

#End Region

#Region " Enumerations "

    ''' <summary>
    ''' gtMale is 1 and gtFemale follows as 2, and Boy and Girl alias those values. The loaders
    ''' compare CInt of the value with the Sex column.
    ''' </summary>
    Enum GenderTypeEnum
        gtMale = 1
        gtFemale
        Boy = gtMale
        Girl = gtFemale
    End Enum

#End Region

#Region " Structures "

    ''' <summary>
    ''' Filled by GetAnthropStatistics with three z-scores and three percentiles. Each pair holds -1
    ''' when its calculation is skipped.
    ''' </summary>
    Structure AnthropStatistics
        Public HeightForAgePercent As Double             'this is the literal percentile for Height4Age
        Public WeightForHeightPercent As Double          'this is the literal percentile for Weight4Height
        Public WeightForAgePercent As Double             'this is the literal percentile for Weight4Age
        Public HeightForAgeZScore As Double
        Public WeightForHeightZScore As Double
        Public WeightForAgeZScore As Double
        Public HeightForAgePercentOfMedian As Double
        Public WeightForHeightPercentOfMedian As Double
        Public WeightForAgePercentOfMedian As Double
    End Structure

    Structure WHOStatistics
        Public AnthropStatistics As AnthropStatistics
    End Structure

#End Region

#Region " Member Variables "

    Private mLocRefData As New LocalReferenceData()
    Private mWHOWtAges As WHOWtAges                                     'Kg
    Private mWHOWtLengths As WHOWtLengths                               'Lengths in Cms
    Private mWHOLgthAges As WHOLgthAges
    ''' <summary>
    ''' Records the sex of the rows held in the matching collection. It matters only once that
    ''' collection is not Nothing, because the enum's default of zero matches neither sex.
    ''' </summary>
    Private mWHOWtAgesSex As GenderTypeEnum
    Private mWHOWtLengthsSex As GenderTypeEnum
    Private mWHOLgthAgesSex As GenderTypeEnum

#End Region

#Region " Methods "

    ''' <summary>
    ''' Returns a WHOStatistics whose only member comes from GetAnthropStatistics; lookup and load
    ''' exceptions propagate to the caller.
    ''' </summary>
    Public Function GetStatistics(ByVal ageInMonths As Double, ByVal genderType As GenderTypeEnum, ByVal heightInCm As Double, ByVal weightInKgs As Double) As WHOStatistics

        Try

            Dim statistics As New WHOStatistics

            ' Extract statistics
            With statistics

                .AnthropStatistics = GetAnthropStatistics(ageInMonths, genderType, heightInCm, weightInKgs)

            End With

            Return statistics
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Each calculation writes into the structure through ByRef. Because those fields are Double
    ''' and the parameters are Single, VB passes a temporary and copies the result back. A load
    ''' failure, or an input outside a table's rows, throws and stops the remaining calculations.
    ''' </summary>
    Public Function GetAnthropStatistics(ByVal ageInMonths As Double, ByVal genderType As GenderTypeEnum, ByVal heightInCm As Double, ByVal weightInKgs As Double) As AnthropStatistics

        Try

            Dim hCHAS As New AnthropStatistics

            ' Get WeightForAge statistics
            CalcWeightForAge(genderType, weightInKgs, ageInMonths, hCHAS.WeightForAgeZScore, _
                    hCHAS.WeightForAgePercent)

            CalcRecumbentHeightForAge(genderType, heightInCm, ageInMonths, hCHAS.HeightForAgeZScore, _
                    hCHAS.HeightForAgePercent)

            ' Get RecumbentHeightForWeight statistics
            CalcRecumbentHeightForWeight(genderType, heightInCm, weightInKgs, hCHAS.WeightForHeightZScore, _
                    hCHAS.WeightForHeightPercent)


            Return hCHAS
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Skips the lookup unless the age is 0 to 24 months and the weight is above 0 and at most 400
    ''' kg. On the skip path computeOK stays False, which sets both outputs to -1.
    ''' </summary>
    Private Sub CalcWeightForAge(ByVal genderType As GenderTypeEnum, ByVal weightInKgs As Double, ByVal ageInMonths As Double, ByRef zScore As Single, ByRef percentage As Single)
        Dim computeOK As Boolean
        Dim L As Single
        Dim M As Single
        Dim S As Single

        If (ageInMonths >= 0) And (ageInMonths <= MaxAgeInMonths) And (weightInKgs > MinWeight) And (weightInKgs <= MaxWeight) Then
            ' Retrieve the standard tables needed for computing weight-for-age percentage
            GetWtAgeData(genderType)
            GetProperValuesBasedOnAge(mWHOWtAges, ageInMonths, L, M, S)
            computeOK = CalcZandC(CType(weightInKgs, Single), L, M, S, zScore, percentage)
        Else
            computeOK = False
        End If

        If Not (computeOK) Then
            percentage = CType(ValueUndefined, Single)
            zScore = CType(ValueUndefined, Single)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for length-for-age, with length limited to 45 to 103.5 cm and age to 0 to 24
    ''' months.
    ''' </summary>
    Private Sub CalcRecumbentHeightForAge(ByVal genderType As GenderTypeEnum, ByVal heightInCm As Double, ByVal ageInMonths As Double, ByRef zScore As Single, ByRef percentage As Single)
        Dim computeOK As Boolean
        Dim L As Single
        Dim M As Single
        Dim S As Single

        If (ageInMonths >= MinAgeRecumbent) And (ageInMonths <= MaxAgeRecumbent) And (heightInCm >= MinHeightRecumbent) And (heightInCm <= MaxHeightRecumbent) Then
            ' Retrieve the standard tables needed for computing recumbent-height-for-age percentage
            GetLgthAgeData(genderType)
            GetProperValuesBasedOnAge(mWHOLgthAges, ageInMonths, L, M, S)
            computeOK = CalcZandC(CType(heightInCm, Single), L, M, S, zScore, percentage)
        Else
            computeOK = False
        End If

        If Not (computeOK) Then
            percentage = CType(ValueUndefined, Single)
            zScore = CType(ValueUndefined, Single)
        End If
    End Sub
    ''' <summary>
    ''' Needs no age: the length, narrowed to Single, selects the LMS row within the same 45 to
    ''' 103.5 cm limits, and the weight is scored against that row.
    ''' </summary>
    Private Sub CalcRecumbentHeightForWeight(ByVal genderType As GenderTypeEnum, ByVal heightInCm As Double, ByVal weightInKgs As Double, ByRef zScore As Single, ByRef percentage As Single)
        Dim computeOK As Boolean
        Dim L As Single
        Dim M As Single
        Dim S As Single

        If (heightInCm >= MinHeightRecumbent) And (heightInCm <= MaxHeightRecumbent) And (weightInKgs > MinWeight) And (weightInKgs <= MaxWeight) Then
            ' Retrieve the standard tables needed for computing recumbent-height-for-weight percentage
            GetWtLengthData(genderType)
            GetProperValuesBasedOnHeight(mWHOWtLengths, CType(heightInCm, Single), L, M, S)
            computeOK = CalcZandC(CType(weightInKgs, Single), L, M, S, zScore, percentage)
        Else
            computeOK = False
        End If

        If Not (computeOK) Then
            percentage = CType(ValueUndefined, Single)
            zScore = CType(ValueUndefined, Single)
        End If
    End Sub


    ''' <summary>
    ''' Applies z = ((X / M) ^ L - 1) / (L * S). Example: X = 11, M = 10, L = 1, S = 0.1 gives 0.1 /
    ''' 0.1 = 1, and ConvertZtoP(1) is about 0.8413, so the percentage is about 84.13.
    ''' Floating-point division does not throw, so L = 0 produces NaN in both outputs and the
    ''' function still returns True.
    ''' </summary>
    Private Function CalcZandC(ByVal measurement As Single, ByVal L As Single, ByVal M As Single, ByVal S As Single, ByRef zScore As Single, ByRef percentage As Single) As Boolean
        Try
            zScore = CType((((measurement / M) ^ L) - 1) / (L * S), Single)
            percentage = CType(100 * ConvertZtoP(zScore), Single)
            ' Only the top is capped; a very negative z gives a percentage near 0 with no floor.
            If percentage > 99.99 Then
                percentage = 99.99F
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Approximates the standard normal cumulative probability. The normal density times a
    ''' polynomial in t = 1 / (1 + 0.2316419 |Z|) gives the upper-tail area for |Z|, and that area
    ''' is subtracted from 1. For Z = 0, t = 1, the coefficients sum to about 1.2533 and the density
    ''' is about 0.3989, so the result is 0.5. For Z = -1, the value for 1 (about 0.8413) is
    ''' mirrored to about 0.1587.
    ''' </summary>
    Public Function ConvertZtoP(ByVal Z As Double) As Double
        Dim Xa As Double = 0
        Dim ProbXZ As Double = 0
        Dim t As Double = 0

        Xa = Math.Abs(Z)

        t = 1 / (1 + 0.2316419 * Xa)
        ProbXZ = 1 - (1 / Math.Sqrt(2 * Convert.ToDouble(Math.PI.ToString))) * _
                Math.Exp(-Xa * Xa / 2) * (0.31938153 * t + -0.356563782 * t * t + _
                    1.781477937 * Math.Pow(t, 3) + -1.821255978 * Math.Pow(t, 4) + 1.330274429 * Math.Pow(t, 5))

        If Z < 0 Then
            'If z is negative, 1-value has to be computed to obtain the result
            Return 1 - ProbXZ
        Else
            Return ProbXZ
        End If
    End Function

    ''' <summary>
    ''' If the load fails, the half-built collection is discarded so the next call retries instead
    ''' of reusing partial rows, and the error is rethrown with the table named in the message. The
    ''' sex is recorded only after GetData returns.
    ''' </summary>
    Private Sub GetWtAgeData(ByVal genderType As GenderTypeEnum)
        Dim filterList As Filters
        Dim mappings As FieldMappings

        ' The table is loaded while the field is Nothing or holds another sex; later calls
        ' for the same sex reuse the rows already held.
        If (mWHOWtAges Is Nothing) OrElse (mWHOWtAgesSex <> genderType) Then
            Try
                mWHOWtAges = New WHOWtAges()
                filterList = New Filters
                mappings = Mapping.WHOWtAgeMapping.GetMappings
                ' Rows must be in ascending age order, because the lookup stops at the first row
                ' that is not below the requested age and interpolates with the row before it.
                mappings.OrderBy.Add("AgeMos", SortDirection.Ascending)
                filterList.Add(New Filter("Sex", OperatorType.Equal, CInt(genderType)), ComparerType.[And])


                mLocRefData.GetData(LocalReferenceData.TableEnum.WHOWtAge, mappings, mWHOWtAges, filterList, False)
                mWHOWtAgesSex = genderType

            Catch ex As Exception
                mWHOWtAges = Nothing
                Throw New Exception("Unable to load WHOWtAge data: " & ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Same caching as the weight-for-age loader, ordered by LengthCm so that the length scan sees
    ''' ascending rows.
    ''' </summary>
    Private Sub GetWtLengthData(ByVal genderType As GenderTypeEnum)
        Dim filterList As Filters
        Dim mappings As FieldMappings

        If (mWHOWtLengths Is Nothing) OrElse (mWHOWtLengthsSex <> genderType) Then
            Try
                mWHOWtLengths = New WHOWtLengths()
                filterList = New Filters
                mappings = Mapping.WHOWtLengthMapping.GetMappings
                mappings.OrderBy.Add("LengthCm", SortDirection.Ascending)
                filterList.Add(New Filter("Sex", OperatorType.Equal, CInt(genderType)), ComparerType.[And])


                mLocRefData.GetData(LocalReferenceData.TableEnum.WHOWtLength, mappings, mWHOWtLengths, filterList, False)
                mWHOWtLengthsSex = genderType

            Catch ex As Exception
                mWHOWtLengths = Nothing
                Throw New Exception("Unable to load WHOWtLength data: " & ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Same caching for length-for-age, ordered by AgeMos for the age scan.
    ''' </summary>
    Private Sub GetLgthAgeData(ByVal genderType As GenderTypeEnum)
        Dim filterList As Filters
        Dim mappings As FieldMappings

        If (mWHOLgthAges Is Nothing) OrElse (mWHOLgthAgesSex <> genderType) Then
            Try
                mWHOLgthAges = New WHOLgthAges()
                filterList = New Filters
                mappings = Mapping.WHOLgthAgeMapping.GetMappings
                mappings.OrderBy.Add("AgeMos", SortDirection.Ascending)
                filterList.Add(New Filter("Sex", OperatorType.Equal, CInt(genderType)), ComparerType.[And])


                mLocRefData.GetData(LocalReferenceData.TableEnum.WHOLgthAge, mappings, mWHOLgthAges, filterList, False)
                mWHOLgthAgesSex = genderType

            Catch ex As Exception
                mWHOLgthAges = Nothing
                Throw New Exception("Unable to load WHOLgthAge data: " & ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Rounds to one decimal, so 20 inches gives 50.8 cm.
    ''' </summary>
    Public Shared Function InchesToCm(ByVal inches As Double) As Double

        Return Math.Round(inches * 2.54, 1)

    End Function

    ''' <summary>
    ''' Rounds to one decimal, so 22 lb, about 9.979 kg, becomes 10.0.
    ''' </summary>
    Public Shared Function LbsToKg(ByVal pounds As Double) As Double

        Return Math.Round(pounds / 2.20462262184878, 1)

    End Function

    ''' <summary>
    ''' Reads AgeMonths, L, M and S through late binding, because Option Strict is off here, so the
    ''' list must hold objects with those members, sorted by age. The loop leaves ndx at the first
    ''' row whose age is at least the requested age. With no such row ndx ends at col.Count; if the
    ''' first row already exceeds the age, ndx - 1 is -1. Either way Item throws, as it also does on
    ''' an empty list.
    ''' </summary>
    Private Sub GetProperValuesBasedOnAge(ByVal col As System.Collections.ArrayList, ByVal ageInMonths As Double, ByRef L As Single, ByRef M As Single, ByRef S As Single)
        Dim ndx As Integer

        Try
            For ndx = 0 To col.Count - 1
                If (col.Item(ndx).AgeMonths >= ageInMonths) Then
                    Exit For
                End If
            Next

            ' An exact age match takes the row as it stands; otherwise L, M and S are each
            ' interpolated between the two bracketing rows. Example: rows at 3 and 4 months with M
            ' of 6.4 and 7.0 give M = 6.7 at 3.5 months.
            If (col.Item(ndx).AgeMonths = ageInMonths) Then
                S = CType(col.Item(ndx).S, Single)
                M = col.Item(ndx).M
                L = col.Item(ndx).L
            Else
                L = InterpRoutine(col.Item(ndx - 1).AgeMonths, col.Item(ndx).AgeMonths, col.Item(ndx - 1).L, col.Item(ndx).L, CType(ageInMonths, Single))
                M = InterpRoutine(col.Item(ndx - 1).AgeMonths, col.Item(ndx).AgeMonths, col.Item(ndx - 1).M, col.Item(ndx).M, CType(ageInMonths, Single))
                S = InterpRoutine(col.Item(ndx - 1).AgeMonths, col.Item(ndx).AgeMonths, col.Item(ndx - 1).S, col.Item(ndx).S, CType(ageInMonths, Single))
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same scan and interpolation, keyed on HeightCm. The length arrives as Single while HeightCm
    ''' is Double, so a length such as 50.1 widens to slightly below 50.1. It then fails the
    ''' equality test and is interpolated against the previous row, which gives values all but
    ''' identical to the matching row's.
    ''' </summary>
    Private Sub GetProperValuesBasedOnHeight(ByVal col As System.Collections.ArrayList, ByVal heightInCm As Single, ByRef L As Single, ByRef M As Single, ByRef S As Single)
        Dim ndx As Integer

        Try
            For ndx = 0 To col.Count - 1
                If (col.Item(ndx).HeightCm >= heightInCm) Then
                    Exit For
                End If
            Next

            If (col.Item(ndx).HeightCm = heightInCm) Then
                S = CType(col.Item(ndx).S, Single)
                M = col.Item(ndx).M
                L = col.Item(ndx).L
            Else
                L = InterpRoutine(col.Item(ndx - 1).HeightCm, col.Item(ndx).HeightCm, col.Item(ndx - 1).L, col.Item(ndx).L, CType(heightInCm, Single))
                M = InterpRoutine(col.Item(ndx - 1).HeightCm, col.Item(ndx).HeightCm, col.Item(ndx - 1).M, col.Item(ndx).M, CType(heightInCm, Single))
                S = InterpRoutine(col.Item(ndx - 1).HeightCm, col.Item(ndx).HeightCm, col.Item(ndx - 1).S, col.Item(ndx).S, CType(heightInCm, Single))
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies the fraction of the way from lowMeasurement to highMeasurement to the gap between
    ''' lowVar and highVar. With 3, 4, 6.4, 7.0 and 3.5, the fraction is 0.5 and the result is 6.7.
    ''' </summary>
    Private Function InterpRoutine(ByVal lowMeasurement As Single, ByVal highMeasurement As Single, ByVal lowVar As Double, ByVal highVar As Double, ByVal actualMeasurement As Single) As Single
        Dim cenVar As Double

        Try
            cenVar = ((actualMeasurement - lowMeasurement) * (highVar - lowVar)) / (highMeasurement - lowMeasurement) + lowVar
            Return CType(cenVar, Single)
        Catch ex As Exception
            Throw New Exception("Error while interpolating values: " & ex.Message)
        End Try

    End Function

#End Region

End Class
