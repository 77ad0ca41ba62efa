' Builds the scatter series of one participant's growth or pregnancy weight-gain points for a
' single chosen grid. Each stored measurement becomes a plot point with coordinates, a percentile
' and a legend label. CreatePlotSeriesData reads a cutoff date from the system services
' database-version table and works out gestation in days. It then walks mAnthropContacts in order
' and decides, per chart type, which contacts qualify by age, recumbency and measurement date.
' Percentiles are read from mCdcStatisticsList or mWHOStatisticsList at the same index as the
' contact, so those lists must line up with the contacts, and a point is kept only if it falls
' inside the axis ranges of its chart.
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Participant
Imports WIC.Windows.Common

Imports WIC.Security
Imports WIC.Shared
Imports WIC.Windows.Charting
Imports WIC.LocalCache

Partial Public Class frmGrowthGrid
    Inherits DRALENIA.BPDS.Windows.Forms.Form



#Region "Data Members"
    ''' <summary>
    ''' Compared with total gestation in days, not weeks: 259 days is 37 weeks times 7. At or below
    ''' it, the premature age cases move the birth date forward by 280 minus the gestation days.
    ''' Above it, or with the 1000 used for unknown gestation, no shift is made.
    ''' </summary>
    Private Const PrematurityDaysLimit As Integer = 259

    ''' <summary>
    ''' Axis bounds of this chart filter the points for every chart type except the child length and
    ''' weight by age grids; a point outside its minimum or maximum is dropped from the series.
    ''' </summary>
    Friend WithEvents UcScatterChart1 As RALRIVEL.Windows.Charting.ucScatterChart
    ''' <summary>
    ''' Used as the bounds chart only for the child length-for-age and weight-for-age cases.
    ''' </summary>
    Friend WithEvents UcScatterChart2 As RALRIVEL.Windows.Charting.ucScatterChart

    ''' <summary>
    ''' The participant whose measurements are plotted.
    ''' </summary>
    Public Property Participant As WIC.Participant.Participant


#End Region
#Region "Enumerations"

#End Region
#Region "Private Methods"

    ''' <summary>
    ''' Read by contact index, so entry N must hold the statistics for mAnthropContacts item N. Any
    ''' contact that passes its filter reads its slot, so a list shorter than the contacts throws
    ''' when that index is reached.
    ''' </summary>
    Private mCdcStatisticsList As ArrayList
    ''' <summary>
    ''' Same index alignment rule as the CDC list; supplies the percentiles for the premature length
    ''' and weight by age grids.
    ''' </summary>
    Private mWHOStatisticsList As ArrayList
    ''' <summary>
    ''' The measurements walked in order; items flagged DoNotPlot are skipped but still advance the
    ''' index into both statistics lists.
    ''' </summary>
    Private mAnthropContacts As AnthropContacts

    ''' <summary>
    ''' Creates the scatter plot series' data using the participant's anthrop contacts.
    ''' </summary>
    Private Function CreatePlotSeriesData(ByVal chartType As Chart.ChartTypeEnum) As PlotSeries
        ' Default cutoff is the largest possible date, so if the version table has no row every
        ' measurement counts as taken before the cutoff.
        Dim dateOfUsCDCChange As DateTime = New DateTime(9999, 12, 31)

        Dim ageInMonths As Double
        Dim cnt As Integer
        Dim thisAnthropContact As AnthropContact
        Dim thePlotPoint As PlotPoint

        Dim ghpPlotSeries As New PlotSeries("", Color.Black)
        Dim scatterChart As ucScatterChart

        Dim anthropDBVersionDataSet As New DataSet
        ' The first row's CreateDttm becomes the cutoff that splits older measurements from newer
        ' ones in the infant, WHO and premature cases; only its date part is compared later.
        anthropDBVersionDataSet = ServiceAgents.Instance.SystemServicesAgent().GetDatabaseVersionTable("2.16.00")
        If anthropDBVersionDataSet.Tables(0).Rows.Count > 0 Then
            dateOfUsCDCChange = CDate(anthropDBVersionDataSet.Tables(0).Rows(0).Item("CreateDttm"))
        End If

        ' Holds total gestation days despite its name, e.g. 36 weeks 4 days gives 36*7+4 = 256.
        ' With no child record or non-numeric weeks it is set to 1000, which is above
        ' PrematurityDaysLimit and so turns off the age correction.
        Dim weeksGestation As Integer = 0
        If Participant.Child IsNot Nothing Then
            If IsNumeric(Participant.Child.WeeksGestation) Then
                weeksGestation = (Participant.Child.WeeksGestation * 7)
                If IsNumeric(Participant.Child.DaysGestation) Then
                    weeksGestation = weeksGestation + Participant.Child.DaysGestation
                End If
            Else
                weeksGestation = 1000
            End If
        Else
            weeksGestation = 1000
        End If

        ' Default bounds chart; the child length and weight by age cases switch it to
        ' UcScatterChart2, and since chartType is fixed for the call the choice is the same for
        ' every contact.
        scatterChart = UcScatterChart1

        For cnt = 0 To mAnthropContacts.Count - 1
            thisAnthropContact = mAnthropContacts.Item(cnt)

            ' Skipped contacts still use up an index, which keeps cnt aligned with the statistics
            ' lists.
            If thisAnthropContact.DoNotPlot Then
                Continue For
            End If

            thePlotPoint = New PlotPoint
            thePlotPoint.Type = PlotPointTypeEnum.pptMeasurementData
            ' Age at measurement from the actual birth date; the premature age cases overwrite
            ' this with a corrected age for the X value.
            ageInMonths = WIC.Common.Utilities.GetAgeInMonths(Participant.Member.DateOfBirth, thisAnthropContact.MeasurementDate)
            ' Same value as ageInMonths but never overwritten, so the 24 and 36 month tests always
            ' use age from the actual birth date, even when X uses corrected age.
            Dim ageInMonthsForDateAnthrop As Double = WIC.Common.Utilities.GetAgeInMonths(Participant.Member.DateOfBirth, thisAnthropContact.MeasurementDate)

            Select Case chartType
                ' Net effect of the nested tests: under 24 months a point is kept only if
                ' recumbent and measured before the cutoff. From 24 to 36 months any posture is
                ' kept except recumbent at exactly 36, and above 36 nothing is kept. E.g. a
                ' standing 30 month measurement plots, a standing 12 month one does not.
                Case Chart.ChartTypeEnum.ctInfantLengthAge
                    '1.'Use both if measurement date is > = 01/11/2010 and under(< )24 months
                    '2. Use WHO if < 01/11/2010 and < 24 months
                    '3. If >= 01/11/2010 and over the age of 24 months,  use only US CDC  

                    '3/11/2012 Changing the CDC upper bound from 2 years(<24) to 3 years (24 <= x <= 36) per WC 46662
                    If thisAnthropContact.MeasurementDate < dateOfUsCDCChange.Date Or Not thisAnthropContact.WasRecumbent _
                        Or ageInMonthsForDateAnthrop >= 24 Then
                        ' Worked cases: a recumbent 30 month measurement passes every test, a
                        ' recumbent 36 month one fails the last test, and a 40 month one fails
                        ' here.
                        If Not ageInMonthsForDateAnthrop > (36) Then
                            'if older than 3 years, plot the anthrop point value if 3 years or older
                            If Not ((ageInMonthsForDateAnthrop < 24) And (Not thisAnthropContact.WasRecumbent)) Then
                                If Not ((ageInMonthsForDateAnthrop >= 36) And (thisAnthropContact.WasRecumbent)) Then
                                    thePlotPoint.CoordinateX = WIC.Common.Utilities.GetAgeInMonths(Participant.Member.DateOfBirth, thisAnthropContact.MeasurementDate)
                                    ' Length in inches plus eighths; 30 in and 3 eighths gives
                                    ' 30.375, shown in the legend as 30.4 in.
                                    thePlotPoint.CoordinateY = thisAnthropContact.LengthInches + (thisAnthropContact.LengthEighths * 0.125)
                                    ' Percentile comes from the CDC statistics at the same index
                                    ' as the contact.
                                    thePlotPoint.Percentile = mCdcStatisticsList(cnt).AnthropStatistics.HeightForAgePercent
                                    ' Legend row: date padded to 13 characters, the age text, the
                                    ' value padded to 13, then the percentile with two decimals
                                    ' and a percent sign.
                                    thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                                        GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                                                                        "  " & _
                                                                        Format(thePlotPoint.CoordinateY, "#0.0 in").ToString.PadRight(13) & _
                                                                        Format(thePlotPoint.Percentile, "#0.00") & "%"
                                Else
                                    thePlotPoint = Nothing
                                End If
                            Else
                                thePlotPoint = Nothing
                            End If
                        Else
                            thePlotPoint = Nothing
                        End If
                    Else
                        thePlotPoint = Nothing
                    End If
                ' Net effect: only measurements at 24 months or older are kept, with no upper age
                ' for standing ones, while recumbent ones at 36 months or more are dropped. Under
                ' 24 months nothing plots here, whatever the date. The percentile still comes from
                ' the CDC list.
                Case Chart.ChartTypeEnum.ctWHOLengthAge
                    'Never allow plotting of anthropData obtained more than 3 years of age with WHO

                    'WC 32313 Per requirements, both WHO and CDC stat will now not be shown on tabs with ages greater than 3 years.
                    'However anthrop data over 3 years  will be plotted regardless of recumbency (from WC 24718)
                    'based on anthropData modified date (>= 01/11/2010)
                    If thisAnthropContact.MeasurementDate < dateOfUsCDCChange.Date Or Not thisAnthropContact.WasRecumbent _
                        Or ageInMonthsForDateAnthrop >= 24 Then
                        'if older than 2 years, plot the anthrop point value if 2 years or older
                        If ageInMonthsForDateAnthrop >= 24 Then
                            If Not ((ageInMonthsForDateAnthrop >= 36) And (mAnthropContacts.Item(cnt).WasRecumbent)) Then
                                thePlotPoint.CoordinateX = ageInMonths
                                thePlotPoint.CoordinateY = thisAnthropContact.LengthInches + (thisAnthropContact.LengthEighths * 0.125)
                                ' Same CDC height percentile as the infant grid, read at the
                                ' contact's index.
                                thePlotPoint.Percentile = mCdcStatisticsList(cnt).AnthropStatistics.HeightForAgePercent
                                thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                                    GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                                                                    "  " & _
                                                                    Format(thePlotPoint.CoordinateY, "#0.0 in").ToString.PadRight(13) & _
                                                                    Format(thePlotPoint.Percentile, "#0.00") & "%"
                            Else
                                thePlotPoint = Nothing
                            End If
                        Else
                            thePlotPoint = Nothing
                        End If
                    Else
                        thePlotPoint = Nothing
                    End If
                ' Same age, posture and date filter as the infant length-for-age case, applied to
                ' weight.
                Case Chart.ChartTypeEnum.ctInfantWeightAge
                    '1.'Use both if measurement date is > = 01/11/2010

                    '3/11/2012 Changing the CDC upper bound from 2 years(<24) to 3 years (24 <= x <= 36) per WC 46662
                    If thisAnthropContact.MeasurementDate < dateOfUsCDCChange.Date Or Not thisAnthropContact.WasRecumbent _
                         Or ageInMonthsForDateAnthrop >= 24 Then
                        If Not ageInMonthsForDateAnthrop > (36) Then
                            'if older than 3 years, plot the anthrop point value if 3 years or older
                            If Not ((ageInMonthsForDateAnthrop < 24) And (Not thisAnthropContact.WasRecumbent)) Then
                                If Not ((ageInMonthsForDateAnthrop >= 36) And (thisAnthropContact.WasRecumbent)) Then
                                    thePlotPoint.CoordinateX = WIC.Common.Utilities.GetAgeInMonths(Participant.Member.DateOfBirth, thisAnthropContact.MeasurementDate)
                                    ' Pounds plus ounces over 16; 18 lb 8 oz gives 18.5.
                                    thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625)
                                    thePlotPoint.Percentile = mCdcStatisticsList(cnt).AnthropStatistics.WeightForAgePercent
                                    thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                                        GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                                                                        "  " & _
                                                                        Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString.PadRight(13) & _
                                                                        Format(thePlotPoint.Percentile, "#0.00") & "%"
                                Else
                                    thePlotPoint = Nothing
                                End If
                            Else
                                thePlotPoint = Nothing
                            End If
                        Else
                            thePlotPoint = Nothing
                        End If
                    Else
                        thePlotPoint = Nothing
                    End If
                ' Same filter as the WHO length-for-age case: 24 months or older, and not
                ' recumbent at 36 months or more.
                Case Chart.ChartTypeEnum.ctWHOWeightAge
                    'Never allow plotting of anthropData obtained more than 3 years of age

                    'WC 32313 Per requirements, both WHO and CDC stat will now not be shown on tabs with ages greater than 3 years.
                    'However anthrop data over 3 years  will be plotted regardless of recumbency (from WC 24718)
                    'based on anthropData modified date (>= 01/11/2010)
                    If thisAnthropContact.MeasurementDate < dateOfUsCDCChange.Date Or Not thisAnthropContact.WasRecumbent _
                        Or ageInMonthsForDateAnthrop >= 24 Then
                        'if older than 3 years, plot the anthrop point value if 3 years or older
                        If ageInMonthsForDateAnthrop >= 24 Then
                            If Not ((ageInMonthsForDateAnthrop >= 36) And (mAnthropContacts.Item(cnt).WasRecumbent)) Then
                                thePlotPoint.CoordinateX = ageInMonths
                                thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625)
                                thePlotPoint.Percentile = mCdcStatisticsList(cnt).AnthropStatistics.WeightForAgePercent
                                thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                                    GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                                                                    "  " & _
                                                                    Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString.PadRight(13) & _
                                                                    Format(thePlotPoint.Percentile, "#0.00") & "%"
                            Else
                                thePlotPoint = Nothing
                            End If
                        Else
                            thePlotPoint = Nothing
                        End If
                    Else
                        thePlotPoint = Nothing
                    End If
                ' Same filter as the infant length-for-age case; X is length rather than age, so
                ' the chart's length axis bounds decide whether the point survives.
                Case Chart.ChartTypeEnum.ctInfantWeightLength
                    '1.'Use both if measurement date is > = 01/11/2010 and under (< )24 months
                    '2. Use WHO if < 01/11/2010 and < 24 months
                    '3. If >= 01/11/2010 and over the age of 24 months,  use only US CDC  

                    '3/11/2012 Changing the CDC upper bound from 2 years(<24) to 3 years (24 <= x <= 36) per WC 46662
                    If thisAnthropContact.MeasurementDate < dateOfUsCDCChange.Date Or Not thisAnthropContact.WasRecumbent _
                         Or ageInMonthsForDateAnthrop >= 24 Then
                        If Not ageInMonthsForDateAnthrop > (36) Then
                            'if older than 3 years, plot the anthrop point value if 3 years or older
                            If Not ((ageInMonthsForDateAnthrop < 24) And (Not thisAnthropContact.WasRecumbent)) Then
                                If Not ((ageInMonthsForDateAnthrop >= 36) And (thisAnthropContact.WasRecumbent)) Then
                                    thePlotPoint.CoordinateX = thisAnthropContact.LengthInches + (thisAnthropContact.LengthEighths * 0.125)
                                    thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625)
                                    thePlotPoint.Percentile = mCdcStatisticsList(cnt).AnthropStatistics.WeightForHeightPercent
                                    ' The legend shows length and weight instead of an age
                                    ' description.
                                    thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                                        Format(thePlotPoint.CoordinateX, "#0.0 in").ToString.PadRight(13) & _
                                                                        Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString.PadRight(13) & _
                                                                        Format(thePlotPoint.Percentile, "#0.00") & "%"
                                Else
                                    thePlotPoint = Nothing
                                End If
                            Else
                                thePlotPoint = Nothing
                            End If
                        Else
                            thePlotPoint = Nothing
                        End If
                    Else
                        thePlotPoint = Nothing
                    End If
                ' Same filter as the WHO length-for-age case, plotting weight against length with
                ' the CDC weight-for-height percentile.
                Case Chart.ChartTypeEnum.ctWHOWeightLength
                    'Never allow plotting of anthropData obtained more than 3 years of age

                    'WC 32313 Per requirements, both WHO and CDC stat will now not be shown on tabs with ages greater than 3 years.
                    'However anthrop data over 3 years  will be plotted regardless of recumbency (from WC 24718)
                    'based on anthropData modified date (>= 01/11/2010)
                    If thisAnthropContact.MeasurementDate < dateOfUsCDCChange.Date Or Not thisAnthropContact.WasRecumbent _
                         Or ageInMonthsForDateAnthrop >= 24 Then
                        'if older than 3 years, plot the anthrop point value if 3 years or older
                        If ageInMonthsForDateAnthrop >= 24 Then
                            If Not ((ageInMonthsForDateAnthrop >= 36) And (mAnthropContacts.Item(cnt).WasRecumbent)) Then
                                thePlotPoint.CoordinateX = thisAnthropContact.LengthInches + (thisAnthropContact.LengthEighths * 0.125)
                                thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625)
                                thePlotPoint.Percentile = mCdcStatisticsList(cnt).AnthropStatistics.WeightForHeightPercent
                                thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                                    Format(thePlotPoint.CoordinateX, "#0.0 in").ToString.PadRight(13) & _
                                                                    Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString.PadRight(13) & _
                                                                    Format(thePlotPoint.Percentile, "#0.00") & "%"
                            Else
                                thePlotPoint = Nothing
                            End If
                        Else
                            thePlotPoint = Nothing
                        End If
                    Else
                        thePlotPoint = Nothing
                    End If
                ' No age, posture or date filter here; every contact not flagged DoNotPlot is
                ' built with a zero percentile and checked against UcScatterChart2's bounds.
                Case Chart.ChartTypeEnum.ctChildLengthAge
                    thePlotPoint.CoordinateX = WIC.Common.Utilities.GetAgeInMonths(Participant.Member.DateOfBirth, thisAnthropContact.MeasurementDate)
                    thePlotPoint.CoordinateY = thisAnthropContact.LengthInches + (thisAnthropContact.LengthEighths * 0.125)
                    thePlotPoint.Percentile = 0
                    thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                         GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                         "  " & Format(thePlotPoint.CoordinateY, "#0.0 in").ToString.PadRight(13)
                    scatterChart = UcScatterChart2
                ' X is gestational age at measurement in weeks: weeks since birth plus birth
                ' gestation. E.g. born at 32 weeks 3 days and measured 14 days later gives 14/7 +
                ' 32 + 3/7, about 34.43.
                Case Chart.ChartTypeEnum.ctPremiLengthGestation
                    Dim withWeeksGestation As Double
                    If IsNumeric(Participant.Child.WeeksGestation) Then
                        withWeeksGestation = (DateDiff(DateInterval.Day, Participant.Member.DateOfBirth, _
                            thisAnthropContact.MeasurementDate) / 7) + Participant.Child.WeeksGestation
                        If IsNumeric(Participant.Child.DaysGestation) Then
                            withWeeksGestation = withWeeksGestation + (Participant.Child.DaysGestation / 7)
                        End If
                    Else
                        ' No point is built, and this message appears once before the loop ends.
                        MsgBox("Since this record does not have the weeks gestation, we cannot plot the current data on the Length/Weeks grid.", MsgBoxStyle.Exclamation, "Missing Weeks Gestation")
                        ' Gestation belongs to the participant, so the first contact that reaches
                        ' this check fails it and the returned series holds no points.
                        Exit For
                    End If
                    thePlotPoint.CoordinateX = withWeeksGestation
                    thePlotPoint.CoordinateY = thisAnthropContact.LengthInches + (thisAnthropContact.LengthEighths * 0.125)
                    thePlotPoint.Percentile = 0
                    thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                         GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                         "  " & Format(thePlotPoint.CoordinateY, "#0.0 in").ToString.PadRight(13)
                ' Like the child length case: no filtering, zero percentile, bounds from
                ' UcScatterChart2.
                Case Chart.ChartTypeEnum.ctChildWeightAge
                    thePlotPoint.CoordinateX = WIC.Common.Utilities.GetAgeInMonths(Participant.Member.DateOfBirth, thisAnthropContact.MeasurementDate)
                    thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625)
                    thePlotPoint.Percentile = 0
                    thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                        GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                        "  " & Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString.PadRight(13)
                    scatterChart = UcScatterChart2
                ' Same X calculation and missing-gestation message as the length-for-weeks case.
                Case Chart.ChartTypeEnum.ctPremiWeightGestation
                    ' Same gestational-week X as the length grid, with weight as Y.
                    Dim withWeeksGestation As Double
                    If IsNumeric(Participant.Child.WeeksGestation) Then
                        withWeeksGestation = (DateDiff(DateInterval.Day, Participant.Member.DateOfBirth, _
                            thisAnthropContact.MeasurementDate) / 7) + Participant.Child.WeeksGestation
                        If IsNumeric(Participant.Child.DaysGestation) Then
                            withWeeksGestation = withWeeksGestation + (Participant.Child.DaysGestation / 7)
                        End If
                    Else
                        MsgBox("Since this record does not have the weeks gestation, we cannot plot the current data on the Weight/Weeks grid.", MsgBoxStyle.Exclamation, "Missing Weeks Gestation")
                        Exit For
                    End If
                    thePlotPoint.CoordinateX = withWeeksGestation
                    thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625)
                    thePlotPoint.Percentile = 0
                    ' Unlike the other legends, the weight text here is not padded.
                    thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                        GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                        "  " & Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString
                ' Only standing measurements get coordinates; the BMI value and its percentile are
                ' read from the CDC list rather than computed here from length and weight.
                Case Chart.ChartTypeEnum.ctBmiAge
                    If Not thisAnthropContact.WasRecumbent Then
                        thePlotPoint.CoordinateX = WIC.Common.Utilities.GetAgeInMonths(Participant.Member.DateOfBirth, thisAnthropContact.MeasurementDate)
                        thePlotPoint.CoordinateY = mCdcStatisticsList(cnt).BmiStatistics.Bmi
                        thePlotPoint.Percentile = mCdcStatisticsList(cnt).BmiStatistics.BmiPercent
                        thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                            GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                                                            "  BMI: " & _
                                                            Format(thePlotPoint.CoordinateY, "#0.00").ToString.PadRight(13) & _
                                                            Format(thePlotPoint.Percentile, "#0.00") & "%"
                    End If
                ' X is whole weeks from the last menstrual period start: days divided by 7,
                ' rounded by CInt and made non-negative, e.g. 100 days gives 14. Y is gain over
                ' pre-pregnancy weight, e.g. 150 lb 8 oz against 140 gives 10.5.
                Case Chart.ChartTypeEnum.ctPregravid
                    thePlotPoint.CoordinateX = Math.Abs(CInt(DateDiff(DateInterval.Day, _
                        Participant.Pregnancy.LmpStartDate, thisAnthropContact.MeasurementDate) / 7))
                    thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625) - Participant.Pregnancy.PrePregnancyWeight
                    ' SetPrenatalWeightPercentile receives the point only after X and Y are set,
                    ' so those must be assigned first.
                    thePlotPoint.Percentile = SetPrenatalWeightPercentile(thePlotPoint)
                    thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                        GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                        "  " & _
                        Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString.PadRight(13) & _
                        Format(thePlotPoint.Percentile, "#0.00") & "%"
                Case Chart.ChartTypeEnum.ctPregravid
                    thePlotPoint.CoordinateX = Math.Abs(CInt(DateDiff(DateInterval.Day, _
                        Participant.Pregnancy.LmpStartDate, thisAnthropContact.MeasurementDate) / 7))
                    thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625) - Participant.Pregnancy.PrePregnancyWeight
                    thePlotPoint.Percentile = SetPregravidPercentile(thePlotPoint)
                    thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                        GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                        "  " & _
                        Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString.PadRight(13) & _
                        Format(thePlotPoint.Percentile, "#0.00") & "%"


                ' Corrected age: when gestation is at most 259 days, the birth date moves forward
                ' by 280 minus the gestation days. E.g. 34 weeks 2 days is 240 days, so it moves
                ' 40 days, and a measurement 100 days after birth is aged from the shifted date,
                ' about 60 days.
                Case Chart.ChartTypeEnum.ctPremiLengthAge
                    Dim chronAgeDate As DateTime = Participant.Member.DateOfBirth
                    If weeksGestation <= PrematurityDaysLimit Then
                        Dim daysPrematurity As Integer = 280 - weeksGestation
                        chronAgeDate = Participant.Member.DateOfBirth.AddDays(daysPrematurity)
                    End If
                    ageInMonths = WIC.Common.Utilities.GetAgeInMonths(chronAgeDate, thisAnthropContact.MeasurementDate)

                    ' Kept only for recumbent measurements taken on or after the cutoff and under
                    ' 24 months by actual birth date; the percentile comes from the WHO list.
                    If thisAnthropContact.MeasurementDate >= dateOfUsCDCChange.Date And thisAnthropContact.WasRecumbent Then
                        If thisAnthropContact.WasRecumbent AndAlso ageInMonthsForDateAnthrop < 24 Then
                            thePlotPoint.CoordinateX = ageInMonths
                            thePlotPoint.CoordinateY = thisAnthropContact.LengthInches + (thisAnthropContact.LengthEighths * 0.125)
                            thePlotPoint.Percentile = mWHOStatisticsList(cnt).AnthropStatistics.HeightForAgePercent
                            thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                                           GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                                                                           "  " & _
                                                                           Format(thePlotPoint.CoordinateY, "#0.0 in").ToString.PadRight(13) & _
                                                                           Format(thePlotPoint.Percentile, "#0.00") & "%"
                        Else
                            thePlotPoint = Nothing
                        End If
                    Else
                        thePlotPoint = Nothing
                    End If


                ' Same corrected-age rule and filter as the premature length case, plotting
                ' weight.
                Case Chart.ChartTypeEnum.ctPremiWeightAge
                    Dim chronAgeDate As DateTime = Participant.Member.DateOfBirth

                    If weeksGestation <= PrematurityDaysLimit Then
                        Dim daysPrematurity As Integer = 280 - weeksGestation
                        chronAgeDate = Participant.Member.DateOfBirth.AddDays(daysPrematurity)
                    End If

                    ageInMonths = WIC.Common.Utilities.GetAgeInMonths(chronAgeDate, thisAnthropContact.MeasurementDate)

                    If thisAnthropContact.MeasurementDate >= dateOfUsCDCChange.Date And thisAnthropContact.WasRecumbent Then
                        ' The 24 month test uses actual age, so a baby whose corrected age is
                        ' under 24 months but whose actual age is 24 or more is dropped.
                        If thisAnthropContact.WasRecumbent AndAlso ageInMonthsForDateAnthrop < 24 Then
                            thePlotPoint.CoordinateX = ageInMonths
                            thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625)
                            thePlotPoint.Percentile = mWHOStatisticsList(cnt).AnthropStatistics.WeightForAgePercent
                            thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                                           GetAgeDescription(thisAnthropContact.MeasurementDate, Participant.Member.DateOfBirth) & _
                                                                           "  " & _
                                                                           Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString.PadRight(13) & _
                                                                           Format(thePlotPoint.Percentile, "#0.00") & "%"
                        Else
                            thePlotPoint = Nothing
                        End If
                    Else
                        thePlotPoint = Nothing
                    End If


                Case Chart.ChartTypeEnum.ctWHOWeightLength
                    If thisAnthropContact.MeasurementDate >= dateOfUsCDCChange.Date And thisAnthropContact.WasRecumbent Then
                        If thisAnthropContact.WasRecumbent AndAlso ageInMonthsForDateAnthrop < 24 Then
                            thePlotPoint.CoordinateX = thisAnthropContact.LengthInches + (thisAnthropContact.LengthEighths * 0.125)
                            thePlotPoint.CoordinateY = thisAnthropContact.WeightPounds + (thisAnthropContact.WeightOunces * 0.0625)
                            thePlotPoint.Percentile = mWHOStatisticsList(cnt).AnthropStatistics.WeightForHeightPercent
                            thePlotPoint.SeriesLabelForLegend = CStr(thisAnthropContact.MeasurementDate.ToShortDateString()).PadRight(13) & _
                                                                           Format(thePlotPoint.CoordinateX, "#0.0 in").ToString.PadRight(13) & _
                                                                           Format(thePlotPoint.CoordinateY, "#0.0 lbs").ToString.PadRight(13) & _
                                                                           Format(thePlotPoint.Percentile, "#0.00") & "%"
                        Else
                            thePlotPoint = Nothing
                        End If
                    Else
                        thePlotPoint = Nothing
                    End If
            End Select
            ' Points cleared by a failed filter are not added.
            If Not thePlotPoint Is Nothing Then
                ' Recumbent measurements taken 730 or more days after birth get the percentile
                ' label id, e.g. a lying-down measurement on day 800.
                If thisAnthropContact.MeasurementDate.Subtract(Participant.Member.DateOfBirth).Days >= 730 AndAlso thisAnthropContact.WasRecumbent Then
                    thePlotPoint.LabelId = AdornmentLayer.AdornmentLabelEnum.Percentile
                End If

                ' Both coordinates must lie within the chosen chart's axis minimum and maximum,
                ' inclusive; anything else is silently left out of the series.
                If thePlotPoint.CoordinateX <= scatterChart.XAxis.MaxDataValue And thePlotPoint.CoordinateY <= scatterChart.YAxis.MaxDataValue And _
                    (thePlotPoint.CoordinateX >= scatterChart.XAxis.MinDataValue And thePlotPoint.CoordinateY >= scatterChart.YAxis.MinDataValue) Then

                    ghpPlotSeries.Add(thePlotPoint)
                End If

            End If

        Next

        ' Points appear in contact order under an unnamed black series, which may be empty.
        Return ghpPlotSeries


    End Function

#End Region
End Class
