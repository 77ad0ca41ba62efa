' Computes rough percentile bands for pregnancy chart points, builds per-measurement CDC and WHO
' growth statistics for the participant, lays out the scatter charts and builds age descriptions
' for the growth grid. GetCdcStats and GetWHOStats walk mAnthropContacts in order, convert each
' length and weight to metric, work out age in months, and append one calculator result per
' contact to mCdcStatisticsList or mWHOStatisticsList. The two percentile functions read the
' pregravid chart from mCdcCharts and compare a point with its 5th and 95th percentile series,
' returning bands of 0, 1, 50 or 100 rather than an exact percentile. Exceptions are passed to
' HandleException.
Option Explicit On

Imports Wic.Windows.Charting
Imports Wic.Participant

Partial Public Class frmGrowthGrid
        Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Constants"

    ' Constants
    Private Const TabTextForPremiLengthAge As String = "Premature Len/Age"
    Private Const TabTextForPremiWeightAge As String = "Premature WT/Age"

#End Region

#Region " Private Methods "

#Region "Application Components"

    'This Function calculates the prenatal chart weight percentile
    Private Function SetPrenatalWeightPercentile(ByVal pp As PlotPoint) As Double

        Dim percentile As Double
        Dim aChart As Chart
        Dim temp As PlotPoint

        Try

            aChart = mCdcCharts.GetChart(Chart.ChartTypeEnum.ctPregravid)

            ' This looks up the 5th percentile point at exactly the same X. A point below that
            ' curve gives 1, above the 95th curve gives 100, and anything between them (ends
            ' included) gives 50. For example, with a 5th Y of 20, a 95th Y of 35 and a
            ' measurement Y of 30, the result is 50. A missing reference point gives 0.
            temp = aChart.PlotSeriesCollection.Find(PlotSeries.PlotSeriesTypeEnum.pst5thPercentile).FindPlotPointUsingX(pp.CoordinateX)
            If temp IsNot Nothing Then
                If temp.CoordinateY > pp.CoordinateY Then
                    percentile = 1
                Else
                    temp = aChart.PlotSeriesCollection.Find(PlotSeries.PlotSeriesTypeEnum.pst95thPercentile).FindPlotPointUsingX(pp.CoordinateX)
                    If temp IsNot Nothing Then
                        If temp.CoordinateY < pp.CoordinateY Then
                            percentile = 100
                        Else
                            percentile = 50
                        End If
                    Else
                        percentile = 0 'some error must have occurred
                    End If
                End If
            Else
                percentile = 0 'some error must have occurred
            End If

            ' When an exception is handled, execution falls out of the Try and the function
            ' returns the Double default of 0, the same value as the missing-point case.
            Return percentile
        Catch ex As Exception
            HandleException(ex, ex.Message)
        End Try


    End Function

    'This Function calculates the pregnacy chart percentile
    Private Function SetPregravidPercentile(ByVal pp As PlotPoint) As Double

        Dim percentile As Double

        Dim aChart As Chart
        Dim ps As PlotSeries
        Dim MeasurementSlope As Decimal
        Dim CurveSlope As Decimal

        Try

            aChart = mCdcCharts.GetChart(Chart.ChartTypeEnum.ctPregravid)

            'find PlotSeries above this plot point
            'Is this measurement above the 95th percentile? (i.e., pp to line 95)
            ps = aChart.PlotSeriesCollection.Find(PlotSeries.PlotSeriesTypeEnum.pst95thPercentile)
            ' Both slopes start at the last curve point before the measurement. A steeper rise to
            ' the measurement than along the curve segment means the point sits above the 95th
            ' line at that X, and that case yields 0.
            CalculateSlopeValues(pp, aChart.PlotSeriesCollection.Find(PlotSeries.PlotSeriesTypeEnum.pst95thPercentile), MeasurementSlope, CurveSlope)
            If CurveSlope < MeasurementSlope Then
                percentile = 0
            Else
                ' The same slope comparison is repeated against the 5th percentile series, and its
                ' outcome chooses between 100 and 50.
                CalculateSlopeValues(pp, aChart.PlotSeriesCollection.Find(PlotSeries.PlotSeriesTypeEnum.pst5thPercentile), CurveSlope, MeasurementSlope)
                If CurveSlope > MeasurementSlope Then
                    percentile = 100
                Else
                    percentile = 50
                End If
            End If
            Return percentile
        Catch ex As Exception
            HandleException(ex, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' This finds the bracketing curve points by scanning the series in its stored order, so it
    ''' depends on the points being sorted by ascending X. The "before" point is the last one with
    ''' an X below the measurement, and the "after" point is the first with an X at or above it.
    ''' Either one stays at (0,0) if no point qualifies. For example, with before at (10,20), after
    ''' at (12,24) and the measurement at (11,23), the measurement slope is 3 and the chart slope is
    ''' 2.
    ''' </summary>
    Private Sub CalculateSlopeValues(ByVal pp As PlotPoint, ByVal ps As PlotSeries, ByRef SlopeOfMeasurement As Decimal, ByRef SlopeOfChartData As Decimal)
        Dim pointBeforeMeasurement As New PlotPoint
        Dim pointAfterMeasurement As New PlotPoint
        pointBeforeMeasurement.CoordinateX = 0
        pointBeforeMeasurement.CoordinateY = 0
        pointAfterMeasurement.CoordinateX = 0
        pointAfterMeasurement.CoordinateY = 0
        For Each Point As PlotPoint In ps
            If Point.CoordinateX < pp.CoordinateX Then
                pointBeforeMeasurement = Point
            End If
            If Point.CoordinateX >= pp.CoordinateX Then
                pointAfterMeasurement = Point
                Exit For
            End If
        Next

        ' A zero divisor or an overflow throws inside this Try and is swallowed, so the ByRef
        ' outputs keep whatever values the caller passed in.
        Try
            SlopeOfMeasurement = (pp.CoordinateY - pointBeforeMeasurement.CoordinateY) / (pp.CoordinateX - pointBeforeMeasurement.CoordinateX)
            SlopeOfChartData = (pointAfterMeasurement.CoordinateY - pointBeforeMeasurement.CoordinateY) / (pointAfterMeasurement.CoordinateX - pointBeforeMeasurement.CoordinateX)
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "Interface Components"


    'This routine resizes the scatter charts
    Private Sub ResizeScatterCharts()

        ' On the two premature tabs, Panel1 is split into halves. With an 800-pixel-wide panel,
        ' each chart is 390 wide, placed at 5 and 405, which leaves a 10-pixel gap and margin. On
        ' every other tab the second chart is hidden.
        If TabControl1.SelectedTab.Text = TabTextForPremiLengthAge Or TabControl1.SelectedTab.Text = TabTextForPremiWeightAge Then
            'Make both charts visible
            UcScatterChart1.Top = 5
            UcScatterChart1.Left = 5
            UcScatterChart1.Height = Panel1.Height - 10
            UcScatterChart1.Width = CInt(Panel1.Width / 2 - 10)
            UcScatterChart1.Visible = True
            UcScatterChart2.Top = 5
            UcScatterChart2.Height = Panel1.Height - 10
            UcScatterChart2.Left = CInt(Panel1.Width / 2 + 5)
            UcScatterChart2.Width = CInt(Panel1.Width / 2 - 10)
            UcScatterChart2.Visible = True
        Else
            'Make only the left chart visible
            UcScatterChart1.Top = 5
            UcScatterChart1.Left = 5
            UcScatterChart1.Height = Panel1.Height - 10
            UcScatterChart1.Width = Panel1.Width - 10
            UcScatterChart1.Visible = True
            UcScatterChart2.Visible = False
        End If

    End Sub

    Private Sub GetCdcStats()
        Dim aToolCalculator As New WIC.Charting.CdcStatisticsCalculator
        Dim aAgeInMonths As Double
        Dim aGender As WIC.Charting.CdcStatisticsCalculator.GenderTypeEnum
        Dim aLengthInCm As Double
        Dim aWeightInKg As Double
        Dim aMeasurementStyle As WIC.Charting.CdcStatisticsCalculator.MeasurementStyleEnum

        Try
            ' The list is recreated on each call, so earlier results never pile up. Its entries
            ' line up by index with mAnthropContacts.
            mCdcStatisticsList = New ArrayList
            aGender = GetGenderType(Participant.Member.GenderCode)
            For Each aContact As AnthropContact In mAnthropContacts
                aAgeInMonths = WIC.Common.Utilities.GetAgeInMonths(Participant.Member.DateOfBirth, aContact.MeasurementDate)
                ' Eighths of an inch times 0.125 and ounces times 0.0625 turn the split fields
                ' into fractional inches and pounds. For example, 20 inches and 4 eighths becomes
                ' 20.5 inches before conversion to centimetres.
                aLengthInCm = WIC.Charting.CdcStatisticsCalculator.InchesToCm(aContact.LengthInches + aContact.LengthEighths * 0.125, False)
                aWeightInKg = WIC.Charting.CdcStatisticsCalculator.LbsToKg(aContact.WeightPounds + aContact.WeightOunces * 0.0625, False)
                ' The recumbent flag on the contact chooses the measurement style passed to the
                ' CDC calculator. The WHO path below passes no style.
                If aContact.WasRecumbent Then
                    aMeasurementStyle = WIC.Charting.CdcStatisticsCalculator.MeasurementStyleEnum.Recumbent
                Else
                    aMeasurementStyle = WIC.Charting.CdcStatisticsCalculator.MeasurementStyleEnum.Standing
                End If
                With aToolCalculator
                    mCdcStatisticsList.Add(.GetStatistics(aAgeInMonths, aGender, aLengthInCm, aWeightInKg, aMeasurementStyle))
                End With
            Next
        Catch ex As Exception
            HandleException(ex, "Error encountered while getting cdc stats - " & ex.Message)
        End Try

    End Sub

    Private Sub GetWHOStats()
        Dim aToolCalculator As New WIC.Charting.WhoStatisticsCalculator
        Dim aAgeInMonths As Double
        Dim aGender As WIC.Charting.WhoStatisticsCalculator.GenderTypeEnum
        Dim aLengthInCm As Double
        Dim aWeightInKg As Double
        Dim deliveryDateAfterAdjustment As Date
        Dim daysOfPrematurity As Integer
        Dim totalDaysGestation As Integer

        Try
            'Determine the number of days of prematurity for infant
            totalDaysGestation = 0
            If Not Participant.Child Is Nothing Then  'their gestation age in the database
                If IsNumeric(Participant.Child.WeeksGestation) Then
                    totalDaysGestation = CInt(Participant.Child.WeeksGestation * 7)
                    If IsNumeric(Participant.Child.DaysGestation) Then  'for the days of gestation add the days to the total days.
                        totalDaysGestation = CInt(totalDaysGestation + Participant.Child.DaysGestation)
                    End If
                Else 'Set days to 1000 if gestation not valid
                    totalDaysGestation = 1000
                End If
            Else  'No gestational age.  Set days to 1000
                totalDaysGestation = 1000
            End If

            mWHOStatisticsList = New ArrayList
            aGender = GetGenderType(Participant.Member.GenderCode)
            For Each aContact As AnthropContact In mAnthropContacts
                'for a premature infant, the date of birth is moved forward by the days of prematurity
                'otherwise, we use the date of birth as it is
                deliveryDateAfterAdjustment = Participant.Member.DateOfBirth
                If totalDaysGestation <= PrematurityDaysLimit Then
                    ' 280 days is treated as full term. For example, 34 weeks and 2 days is 240
                    ' days, so if 240 is within the limit, the birth date moves forward 40 days
                    ' and every age is measured from that adjusted date.
                    daysOfPrematurity = 280 - totalDaysGestation
                    deliveryDateAfterAdjustment = Participant.Member.DateOfBirth.AddDays(daysOfPrematurity)
                End If
                aAgeInMonths = CType(WIC.Common.Utilities.GetAgeInMonths(deliveryDateAfterAdjustment, aContact.MeasurementDate), Double)

                aLengthInCm = WIC.Charting.WhoStatisticsCalculator.InchesToCm(aContact.LengthInches + aContact.LengthEighths * 0.125)
                aWeightInKg = WIC.Charting.WhoStatisticsCalculator.LbsToKg(aContact.WeightPounds + aContact.WeightOunces * 0.0625)
                With aToolCalculator
                    mWHOStatisticsList.Add(.GetStatistics(aAgeInMonths, aGender, aLengthInCm, aWeightInKg))
                End With
            Next
        Catch ex As Exception
            HandleException(ex, "Error encountered while getting WHO stats - " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only "M" and "F" map to a gender. Any other code shows a message box and then returns the
    ''' enum's default value, because the function reaches its end without a Return.
    ''' </summary>
    Private Function GetGenderType(ByVal genderCode As String) As ChartData.GenderTypeEnum

        If genderCode = "M" Then
            Return Charting.ChartData.GenderTypeEnum.gtMale
        ElseIf genderCode = "F" Then
            Return Charting.ChartData.GenderTypeEnum.gtFemale
        Else
            ' -- Gender error HERE!
            MsgBox("Invalid gender code. Must be M or F.", MsgBoxStyle.Information, "Invalid Gender Code")
        End If

    End Function

    ''' <summary>
    ''' Both percentile functions read the pregravid chart from this collection, so it must be
    ''' loaded before they run. Otherwise the failure surfaces through HandleException.
    ''' </summary>
    Private mCdcCharts As Charts

    ''' <summary>
    ''' Each certification overwrites feedback, so the last certification in the collection decides
    ''' the description. A pregnant status measures from the pregnancy's LMP start date with the
    ''' first flag set to True. Any other status measures from the supplied date of birth. With no
    ''' certifications, the member's own status is used the same way.
    ''' </summary>
    Private Function GetAgeDescription(ByVal measurementDate As Date, ByVal dateOfBirth As Date) As String

        Dim feedback As String = String.Empty

        If Me.Participant.Certifications.Count > 0 Then
            For Each aCertification As WIC.Participant.Certification In Me.Participant.Certifications
                If aCertification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
                    feedback = WIC.Common.Utilities.DescriptiveValueOfAge(Me.Participant.Pregnancy.LmpStartDate, aCertification.WicStatusCode, measurementDate, True, False, False)

                Else
                    feedback = WIC.Common.Utilities.DescriptiveValueOfAge(dateOfBirth, aCertification.WicStatusCode, measurementDate, False, False, False)

                End If

            Next
        Else
            If Me.Participant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
                feedback = WIC.Common.Utilities.DescriptiveValueOfAge(Me.Participant.Pregnancy.LmpStartDate, Me.Participant.Member.WicStatusCode, measurementDate, True, False, False)

            Else
                feedback = WIC.Common.Utilities.DescriptiveValueOfAge(dateOfBirth, Me.Participant.Member.WicStatusCode, measurementDate, False, False, False)

            End If

        End If

        Return feedback

    End Function

#End Region

#End Region

#Region "Interface Declarations - (needed on this partial class by visual inheritance model)"

    ''' <summary>
    ''' The selected tab's caption drives the layout choice in ResizeScatterCharts, and Panel1's
    ''' size sets the chart bounds.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

#End Region
End Class
