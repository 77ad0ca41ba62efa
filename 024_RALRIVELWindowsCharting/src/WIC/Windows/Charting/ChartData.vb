' Builds growth-reference charts by reading percentile, mean/standard-deviation and weight-gain
' tables from the local cache and turning each row into plot points. Each chart is built the same
' way: a FieldMappings with an OrderBy, a Filters set keyed on the table's Type or Sex column, a
' call to LocalReferenceData.GetData that fills a typed collection, a new Chart, its reference
' series from one of the private Add...PlotSeries helpers, and then one point per series for each
' row. The helpers fix the index order of the series, and every loop depends on that order through
' Item(0), Item(1) and so on. GetChildCharts starts from GetInfantCharts, both add the chart
' returned by GetBMIChart, and all of them read through the one LocalReferenceData instance the
' class holds.
Imports RALRIVEL.Windows.Charting
Imports System.Drawing
Imports WIC.Charting
Imports DRALENIA.BPDS.DataAccess
Imports Wic.LocalCache

Namespace Global.WIC.Windows.Charting
''' <summary>
''' Stateless apart from the cache wrapper: every public Get method creates new Chart objects and
''' new collections on each call, so calling one method twice gives two independent sets of charts
''' that share no series or points.
''' </summary>
Public Class ChartData

  ''' <summary>
  ''' The numeric values matter. GetBMIChart passes CInt(genderType) straight into its Sex filter,
  ''' and the WHO blocks set their gender filter to the same 1 and 2. Renumbering these members
  ''' would silently change which reference rows are read.
  ''' </summary>
  Public Enum GenderTypeEnum As Integer
    gtMale = 1
    gtFemale = 2
  End Enum

  ''' <summary>
  ''' Members after Normal are numbered implicitly: Normal = 1, Underweight = 2, Overweight = 3,
  ''' Obese = 4. GetPrenatalCharts uses CInt(chartType) as the Type filter value, so the order of
  ''' these members has to match the Type codes in the prenatal weight-gain table.
  ''' </summary>
  Public Enum PregravidChartTypeEnum As Integer
    Normal = 1
    Underweight
    Overweight
    Obese
  End Enum

  ''' <summary>
  ''' These codes select rows by the Type column of the cached reference tables. They are stored in
  ''' Double arrays or variables before filtering, and each row's Type is compared against them to
  ''' route it to the right chart, so two constants that share a table must stay distinct.
  ''' </summary>
  Private Const TypeMaleBirthTo36LengthAge As Integer = 1
  Private Const TypeMaleBirthTo36WeightAge As Integer = 2
  Private Const TypeMale2to6LengthAge As Integer = 3
  Private Const TypeMale2To6WeightAge As Integer = 4
  Private Const TypeFemaleBirthTo36LengthAge As Integer = 5
  Private Const TypeFemaleBirthTo36WeightAge As Integer = 6
  Private Const TypeFemale2To6LengthAge As Integer = 7
  Private Const TypeFemale2To6WeightAge As Integer = 8
  Private Const TypeMaleBirthTo36WeightLength As Integer = 9
  Private Const TypeMale2To6WeightLength As Integer = 10
  Private Const TypeFemaleBirthTo36WeightLength As Integer = 11
  Private Const TypeFemale2To6WeightLength As Integer = 12
  ''' <summary>
  ''' Codes 13 and 14 and codes 15 and 16 are both read from the premature table, one pair per block
  ''' in GetInfantCharts. The pair keeps the two charts of each block apart.
  ''' </summary>
  Private Const PremiLengthWeeksGestation As Integer = 13
  Private Const PremiWeightWeeksGestation As Integer = 14
  Private Const PremiLengthAge As Integer = 15
  Private Const PremiWeightAge As Integer = 16
  Private Const PrenatalWeightGain As Integer = 17

  ' Following fields provide a place to hold data required to populate charts.
  Private mChartDataPath As String

  ' following are wrappers for local data access
  Private mLocRefData As New WIC.LocalCache.LocalReferenceData()

  ' following are references to collections acquired from locally cached data.
  Private mChartDataLengthWeightAge As DataView
  Private mChartDataBmi As DataView
  Private mChartDataHtAge As DataView
  Private mChartDataLgthAge As DataView
  Private mChartDataPrematureLengthWeightAge As DataView
  Private mChartDataPrePregWeightHeight As DataView
  Private mChartDataWeightLength As DataView
  Private mChartDataWtAge As DataView
  Private mChartDataWtHeight As DataView
  Private mChartDataWtLength As DataView
  Private mChartDataPrenatalWeightGain As DataView

  '###############################################################################
  '# Routine Name: 
  '#   GetInfantCharts
  '# 
  '# Description: 
  '#   Returns Length/Age / Waight/Age Infant Charts
  '# 
  '# Parameters: 
  '#   (in) GenderTypeEnum genderType - The gender of the child
  '#   
  '# Returns: 
  '#   Charts
  '# 
  '# 09/20/06
  '#	 Creating
  '###############################################################################
  Public Function GetInfantCharts( _
    ByVal genderType As GenderTypeEnum, _
    Optional ByVal includePremiData As Boolean = True, _
    Optional ByVal includeBmiData As Boolean = True, _
    Optional ByVal includeWHOCharts As Boolean = True) As Charts

    ' With all three optional flags left True the result holds eleven charts, in this order:
    ' length/age, weight/age, weight/length, premi length/gestation, premi weight/gestation, premi
    ' length/age, premi weight/age, BMI, WHO length/age, WHO weight/age, WHO weight/length.
    ' Callers that pick charts by position depend on this order.
    Dim lCharts As Charts = New Charts()
    Dim filters As Filters
    Dim ageSeries As LengthWeightAge
    Dim lengthWeightAges As LengthWeightAges
    Dim hFieldMappings As FieldMappings
    Dim plotSeries As PlotSeriesCollection

    Try

      Dim types(2) As Double
      lengthWeightAges = New LengthWeightAges()

      ' Only the two enum members are handled. Any other value leaves every slot of types at 0.0,
      ' so the Type filter then asks for Type 0 rows only.
      Select Case genderType

        Case GenderTypeEnum.gtMale

          types(0) = TypeMaleBirthTo36LengthAge
          types(1) = TypeMaleBirthTo36WeightAge

        Case GenderTypeEnum.gtFemale

          types(0) = TypeFemaleBirthTo36LengthAge
          types(1) = TypeFemaleBirthTo36WeightAge

      End Select

      filters = New Filters()
      hFieldMappings = WIC.Charting.Mapping.LengthWeightAgeMapping.GetMappings()
      ' Sorting by Type and then AgeMonths makes the rows for each chart arrive in ascending age.
      ' Each series therefore receives its points from left to right along the x axis.
      hFieldMappings.OrderBy.Add("Type", SortDirection.Ascending)
      hFieldMappings.OrderBy.Add("AgeMonths", SortDirection.Ascending)
      ' Both filters are joined with And: the row's Type must be one of the values in types, and
      ' its AgeMonths must be 36 or less. A row at exactly 36 months is included.
      filters.Add(New Filter("Type", OperatorType.IN, types), ComparerType.And)
      filters.Add(New Filter("AgeMonths", OperatorType.LessThanOrEqual, 36), ComparerType.And)

      ' GetData fills the empty lengthWeightAges collection that was passed in, and the loop below
      ' then reads it. If no rows match, the loop does nothing and both charts are still added,
      ' each with ten empty series.
      mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tLengthWeightAge, hFieldMappings, lengthWeightAges, filters, False)

      ' The chart held in weightLengthChart here is the weight-for-age chart (ctInfantWeightAge).
      ' The weight-for-length chart is built in the next Try block under a separately declared
      ' variable of the same name.
      Dim lengthAgeChart As Chart = New Chart(Chart.ChartTypeEnum.ctInfantLengthAge)
      Dim weightLengthChart As Chart = New Chart(Chart.ChartTypeEnum.ctInfantWeightAge)
      ' The series have to exist before the loop, because the loop reaches them by position
      ' through Item(0) to Item(9). Without this call the first Item access would fail.
      AddStandardPlotSeries(lengthAgeChart)
      AddStandardPlotSeries(weightLengthChart)

      ' Each row goes to exactly one of the two charts by its Type and contributes one point to
      ' each of the ten series, with AgeMonths as x. For example, a male row with Type 1 and
      ' AgeMonths 6 goes to lengthAgeChart and adds (6, Percentile3) to series 0, (6, Percentile5)
      ' to series 1, and so on through (6, Percentile97) to series 9.
      For Each ageSeries In lengthWeightAges
        If ageSeries.Type = types(0) Then
          plotSeries = lengthAgeChart.PlotSeriesCollection
        ElseIf ageSeries.Type = types(1) Then
          plotSeries = weightLengthChart.PlotSeriesCollection
        Else
          ' A row whose Type matches neither slot ends the whole method. No charts are returned at
          ' all, including those already completed.
          Throw New Exception("Unknown LengthWeightAge type encountered while adding plot points.")
        End If
        ' PlotPoint takes x, y, the point type, a one-character string, 0 and an adornment
        ' setting. Only the string changes from series to series within a chart; every point here
        ' is marked as base data with no adornment label.
        plotSeries.Item(0).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile3, PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(1).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile5, PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(2).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile10, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(3).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile25, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(4).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile50, PlotPointTypeEnum.pptBaseData, "'", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(5).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile75, PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(6).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile85, PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(7).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile90, PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(8).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile95, PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(9).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile97, PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
      Next

      ' The chart order here becomes the order in the returned collection: length/age first, then
      ' weight/age.
      lCharts.Add(lengthAgeChart)
      lCharts.Add(weightLengthChart)

      lengthAgeChart = Nothing
      weightLengthChart = Nothing


    Catch anException As System.Exception

      ' Each Catch in this class only rethrows, so any failure in GetData or in point building
      ' reaches the caller, and the charts built so far are lost.
      Throw anException

    End Try

    ' get weight/length data
    Try

      Dim weightLength As WeightLength
      Dim type As Integer
      Dim weightLengths As WeightLengths

      ' If genderType is neither member, type keeps its default of 0 and the filter below asks for
      ' Type 0 rows.
      If genderType = GenderTypeEnum.gtMale Then
        type = TypeMaleBirthTo36WeightLength

      ElseIf genderType = GenderTypeEnum.gtFemale Then
        type = TypeFemale2To6WeightLength

      End If

      weightLengths = New WeightLengths()
      filters = New Filters()
      hFieldMappings = WIC.Charting.Mapping.WeightLengthMapping.GetMappings()
      ' Length is the x axis for this chart, so the rows are sorted only by LengthInches. The Type
      ' filter already limits the result to a single code.
      hFieldMappings.OrderBy.Add("LengthInches", SortDirection.Ascending)
      filters.Add(New Filter("Type", OperatorType.Equal, type), ComparerType.And)
      ' Only lengths up to and including 41 inches are read; there is no lower bound.
      filters.Add(New Filter("LengthInches", OperatorType.LessThanOrEqual, 41), ComparerType.And)

      mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tWeightLength, _
             hFieldMappings, _
             weightLengths, _
             filters, _
             False)

      Dim weightLengthChart As Chart
      weightLengthChart = New Chart(Chart.ChartTypeEnum.ctInfantWeightLength)
      ' AddStandardPlotSeries creates the same ten percentile series as the age charts, so the ten
      ' Percentile columns below line up with Item(0) to Item(9) in the same way.
      AddStandardPlotSeries(weightLengthChart)
      plotSeries = weightLengthChart.PlotSeriesCollection

      ' Here x is LengthInches rather than age, and every row goes to the one chart because the
      ' filter allowed only one Type.
      For Each weightLength In weightLengths
        plotSeries.Item(0).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile3, PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(1).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile5, PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(2).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile10, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(3).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile25, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(4).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile50, PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(5).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile75, PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(6).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile85, PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(7).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile90, PlotPointTypeEnum.pptBaseData, "'", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(8).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile95, PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(9).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile97, PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
      Next

      ' Third and last chart of the non-optional part. When all the flags are False, this is the
      ' final chart in the result.
      lCharts.Add(weightLengthChart)

    Catch anException As System.Exception

      Throw anException

    End Try

    ' get premi data
    If includePremiData Then
      Try
        ' Exactly two elements are used here, which matches the two branches of the routing test
        ' in the loop below.
        Dim types(1) As Double
        types(0) = PremiLengthWeeksGestation
        types(1) = PremiWeightWeeksGestation

        Dim premiLengthWeightAges As PrematureLengthWeightAges = New PrematureLengthWeightAges()
        filters = New Filters()
        hFieldMappings = WIC.Charting.Mapping.PrematureLengthWeightAgeMapping.GetMappings()
        hFieldMappings.OrderBy.Add("Type", SortDirection.Ascending)
        ' Rows are sorted by Type and then WeeksGestation, so the points in each chart run in
        ' ascending gestation order.
        hFieldMappings.OrderBy.Add("WeeksGestation", SortDirection.Ascending)

        ' No range filter is applied: every row of the two Types is plotted, whatever its
        ' gestation value.
        filters.Add(New Filter("Type", OperatorType.IN, types), ComparerType.And)

        mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tPrematureLengthWeightAge, _
              hFieldMappings, _
              premiLengthWeightAges, _
              filters, _
              False)

        Dim premiLengthWeightGestation As PrematureLengthWeightAge
        Dim lengthGestationChart As Chart = New Chart(Chart.ChartTypeEnum.ctPremiLengthGestation)
        Dim weightGestationChart As Chart = New Chart(Chart.ChartTypeEnum.ctPremiWeightGestation)
        ' AddPremiPlotSeries creates three series in the order mean, +2 SD, -2 SD. The Item(0) to
        ' Item(2) calls in the loop assume that order.
        AddPremiPlotSeries(lengthGestationChart)
        AddPremiPlotSeries(weightGestationChart)

        ' Rows are routed by Type as in the age charts. A Type outside the pair throws and ends
        ' the whole method.
        For Each premiLengthWeightGestation In premiLengthWeightAges

          If premiLengthWeightGestation.Type = types(0) Then
            plotSeries = lengthGestationChart.PlotSeriesCollection
          ElseIf premiLengthWeightGestation.Type = types(1) Then
            plotSeries = weightGestationChart.PlotSeriesCollection
          Else
            Throw New Exception("Unknown PrematureLengthWeightAge type encountered while adding plot points.")
          End If

          ' WeeksGestation is converted with CDbl to give a Double x value. For example, a row at
          ' week 30 with mean, +2 SD and -2 SD values gives three points, all at x = 30.0, one in
          ' each series.
          plotSeries.Item(0).Add(New PlotPoint(CDbl(premiLengthWeightGestation.WeeksGestation), premiLengthWeightGestation.Mean, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(1).Add(New PlotPoint(CDbl(premiLengthWeightGestation.WeeksGestation), premiLengthWeightGestation.StdDevPlus2, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(2).Add(New PlotPoint(CDbl(premiLengthWeightGestation.WeeksGestation), premiLengthWeightGestation.StdDevMinus2, PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))

        Next

        ' These two charts follow the three standard infant charts in the returned collection.
        lCharts.Add(lengthGestationChart)
        lCharts.Add(weightGestationChart)

        lengthGestationChart = Nothing
        weightGestationChart = Nothing
      Catch anException As System.Exception

        Throw anException

      End Try

      Try
        ' This block repeats the gestation block against the same table, but uses the age codes 15
        ' and 16 and sorts by AgeMonths instead of WeeksGestation.
        Dim types(1) As Double
        types(0) = PremiLengthAge
        types(1) = PremiWeightAge

        Dim premiLengthWeightAges As PrematureLengthWeightAges = New PrematureLengthWeightAges()
        filters = New Filters()
        hFieldMappings = WIC.Charting.Mapping.PrematureLengthWeightAgeMapping.GetMappings()
        hFieldMappings.OrderBy.Add("Type", SortDirection.Ascending)
        hFieldMappings.OrderBy.Add("AgeMonths", SortDirection.Ascending)

        filters.Add(New Filter("Type", OperatorType.IN, types), ComparerType.And)

        mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tPrematureLengthWeightAge, _
              hFieldMappings, _
              premiLengthWeightAges, _
              filters, _
              False)

        Dim premiLengthWeightAge As PrematureLengthWeightAge
        Dim lengthAgeChart As Chart = New Chart(Chart.ChartTypeEnum.ctPremiLengthAge)
        Dim weightAgeChart As Chart = New Chart(Chart.ChartTypeEnum.ctPremiWeightAge)
        AddPremiPlotSeries(lengthAgeChart)
        AddPremiPlotSeries(weightAgeChart)

        ' x is AgeMonths converted with CDbl. Otherwise the routing and the mean/+2 SD/-2 SD
        ' mapping are the same as in the gestation block.
        For Each premiLengthWeightAge In premiLengthWeightAges

          If premiLengthWeightAge.Type = types(0) Then
            plotSeries = lengthAgeChart.PlotSeriesCollection
          ElseIf premiLengthWeightAge.Type = types(1) Then
            plotSeries = weightAgeChart.PlotSeriesCollection
          Else
            Throw New Exception("Unknown PrematureLengthWeightAge type encountered while adding plot points.")
          End If

          plotSeries.Item(0).Add(New PlotPoint(CDbl(premiLengthWeightAge.AgeMonths), premiLengthWeightAge.Mean, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(1).Add(New PlotPoint(CDbl(premiLengthWeightAge.AgeMonths), premiLengthWeightAge.StdDevPlus2, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(2).Add(New PlotPoint(CDbl(premiLengthWeightAge.AgeMonths), premiLengthWeightAge.StdDevMinus2, PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))

        Next

        ' These two charts come after the gestation pair, so with premi data on, the four premi
        ' charts take positions 4 to 7 (counting from 1).
        lCharts.Add(lengthAgeChart)
        lCharts.Add(weightAgeChart)

        lengthAgeChart = Nothing
        weightAgeChart = Nothing

      Catch anException As System.Exception

        Throw anException

      End Try

    End If
    ' includePremiData BOOLEAN Processing

    ' ADD BMI CHART
    If includeBmiData Then
      ' GetBMIChart returns a single Chart and not a Charts collection, so it is added directly.
      ' This call is not wrapped in a Try, and any exception from it passes straight to the
      ' caller.
      lCharts.Add(GetBMIChart(genderType))
    End If

    ' ADD WHO DATA
    If includeWHOCharts = True Then

      ' INFANT LENGTH AGE WHO
      ' get length/age data
      Try
        ' The three WHO blocks filter on a Sex column instead of a Type code, and each block uses
        ' its own chart type and series setup.
        Dim lengthAge As WIC.Charting.WHOLgthAge
        Dim gender As Double

        Dim lengthAgeWHOChart As Chart = New Chart(Chart.ChartTypeEnum.ctWHOLengthAge)

        ' gender mirrors the enum values 1 and 2 as a Double for the Sex filter. Any other
        ' genderType leaves it at 0.
        If genderType = GenderTypeEnum.gtMale Then
          gender = 1
        ElseIf genderType = GenderTypeEnum.gtFemale Then
          gender = 2
        End If

        Dim WHOLgthAges As New WHOLgthAges()
        filters = New Filters()
        Dim values() As Double = {0, 24}
        hFieldMappings = WIC.Charting.Mapping.WHOLgthAgeMapping.GetMappings()
        hFieldMappings.OrderBy.Add("AgeMos", SortDirection.Ascending)
        ' Sex is the only filter, so every age row stored for that sex is plotted; there is no
        ' upper age bound as the other age charts have.
        filters.Add(New Filter("Sex", OperatorType.Equal, gender), ComparerType.And)

        mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tWHOLgthAge, _
          hFieldMappings, _
          WHOLgthAges, _
          filters, _
          False)
        ' Adding the series after GetData is harmless, because nothing reads the chart until the
        ' loop. The only requirement is that it comes before the first Item access.
        AddStandardPlotSeries(lengthAgeWHOChart)
        'Set points for the chart
        plotSeries = lengthAgeWHOChart.PlotSeriesCollection

        For Each lengthAge In WHOLgthAges
          ' Every WHO length value is multiplied by 0.393700787401575 and rounded to one decimal,
          ' for example 50 becomes 19.685... and then 19.7. Math.Round rounds midpoints to even,
          ' so an exact 0.25 becomes 0.2. The 2nd and 98th percentile columns go into slots 0 and
          ' 9, which AddStandardPlotSeries created as the 3rd and 97th percentile series.
          plotSeries.Item(0).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile2 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(1).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile5 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(2).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile10 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(3).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile25 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(4).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile50 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(5).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile75 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(6).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile85 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(7).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile90 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "!", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(8).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile95 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(9).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile98 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        Next

        ' Added right after the BMI chart when BMI is on; otherwise right after the premi or
        ' standard charts.
        lCharts.Add(lengthAgeWHOChart)

        lengthAgeWHOChart = Nothing
      Catch anException As System.Exception
        Throw anException
      End Try

      ' INFANT WEIGHT AGE WHO
      ' get weight/age data
      Try
        ' This block has the same structure as the WHO length/age block but reads the WHO
        ' weight-for-age table and uses a different scale factor.
        Dim weightAge As WIC.Charting.WHOWtAge
        Dim gender As Double

        Dim weightAgeWHOChart As Chart = New Chart(Chart.ChartTypeEnum.ctWHOWeightAge)

        If genderType = GenderTypeEnum.gtMale Then
          gender = 1
        ElseIf genderType = GenderTypeEnum.gtFemale Then
          gender = 2
        End If

        Dim WHOWtAges As New WHOWtAges()
        filters = New Filters()
        Dim values() As Double = {0, 24}
        hFieldMappings = WIC.Charting.Mapping.WHOWtAgeMapping.GetMappings()
        hFieldMappings.OrderBy.Add("AgeMos", SortDirection.Ascending)
        ' As with length/age, only Sex limits the rows, so the chart covers every age the table
        ' holds for that sex.
        filters.Add(New Filter("Sex", OperatorType.Equal, gender), ComparerType.And)

        mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tWHOWtAge, _
          hFieldMappings, _
          WHOWtAges, _
          filters, _
          False)
        AddStandardPlotSeries(weightAgeWHOChart)
        'Set points for the chart
        plotSeries = weightAgeWHOChart.PlotSeriesCollection

        For Each weightAge In WHOWtAges
          ' Each value is multiplied by 2.20462262184878 and rounded to one decimal. For example,
          ' 3.3 gives 7.2752... and then 7.3. Percentile2 and Percentile98 again fill the slots
          ' created as the 3rd and 97th percentile series.
          plotSeries.Item(0).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile2 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(1).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile5 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(2).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile10 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(3).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile25 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(4).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile50 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(5).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile75 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(6).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile85 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(7).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile90 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "!", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(8).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile95 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(9).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile98 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        Next

        lCharts.Add(weightAgeWHOChart)

        weightAgeWHOChart = Nothing
      Catch anException As System.Exception
        Throw anException
      End Try

      ' INFANT WEIGHT LENGTH WHO
      ' get weight/length data
      Try

        Dim type As Double
        Dim weightLength As WHOWeightLength

        ' create the chart being worked with
        ' set up the chart with necessary plot series for the chart
        Dim weightLengthWHOChart As Chart = New Chart(Chart.ChartTypeEnum.ctWHOWeightLength)
        ' Here the series are added before the gender check and GetData. The order does not matter
        ' so long as it comes before the loop.
        AddStandardPlotSeries(weightLengthWHOChart)

        If genderType = GenderTypeEnum.gtMale Then
          type = TypeMaleBirthTo36WeightLength

        ElseIf genderType = GenderTypeEnum.gtFemale Then
          type = TypeFemale2To6WeightLength

        End If

        Dim WHOWeightLengths As New WHOWeightLengths()

        ' filters for the query
        filters = New Filters()
        Dim range() As Double = {15, 48}
        hFieldMappings = WIC.Charting.Mapping.WHOWeightLengthMapping.GetMappings()
        hFieldMappings.OrderBy.Add("LengthInches", SortDirection.Ascending)
        filters.Add(New Filter("Type", OperatorType.Equal, type), ComparerType.And)
        ' Lengths from 15 to 48 inches inclusive are read, joined by And with the Type filter.
        filters.Add(New Filter("LengthInches", OperatorType.GreaterThanOrEqual, 15), ComparerType.And)
        filters.Add(New Filter("LengthInches", OperatorType.LessThanOrEqual, 48), ComparerType.And)

        mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tWHOWeightLength, _
              hFieldMappings, _
              WHOWeightLengths, _
              filters, _
              False)

        'Set points for the chart
        plotSeries = weightLengthWHOChart.PlotSeriesCollection

        ' Unlike the two WHO age charts, these values are plotted exactly as stored, with no
        ' scaling or rounding. x is LengthInches, and the series slots are filled as in the other
        ' WHO charts.
        For Each weightLength In WHOWeightLengths
          plotSeries.Item(0).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile2, PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(1).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile5, PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(2).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile10, PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(3).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile25, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(4).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile50, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(5).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile75, PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(6).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile85, PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(7).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile90, PlotPointTypeEnum.pptBaseData, "!", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(8).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile95, PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
          plotSeries.Item(9).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile98, PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        Next

        lCharts.Add(weightLengthWHOChart)

        weightLengthWHOChart = Nothing
      Catch anException As System.Exception
        Throw anException
      End Try

    End If

    ' Optional sections that were switched off add nothing, so the count and positions of the
    ' charts depend on the flags. Callers should not assume eleven entries unless all three flags
    ' are True.
    Return lCharts

  End Function

  '###############################################################################
  '# Routine Name: 
  '#   GetChildCharts
  '# 
  '# Description: 
  '#   Returns Length/Age / Waight/Age Child Charts
  '# 
  '# Parameters: 
  '#   (in) GenderTypeEnum genderType - The gender of the child
  '#   
  '# Returns: 
  '#   Charts
  '# 
  '# 09/20/06
  '#	 Creating
  '###############################################################################
  Public Function GetChildCharts(ByVal genderType As GenderTypeEnum) As Charts

    ' This starts from the three standard infant charts (length/age, weight/age, weight/length),
    ' with premi, BMI and WHO turned off, and then appends to the same collection. The final
    ' result holds ten charts: those three, the three child charts, BMI, then the three WHO
    ' charts.
    Dim lCharts As Charts = GetInfantCharts(genderType, False, False, False)
    Dim filters As Filters
    Dim ageSeries As LengthWeightAge
    Dim lengthWeightAges As LengthWeightAges
    Dim hFieldMappings As FieldMappings
    Dim plotSeries As PlotSeriesCollection

    ' get length/age data
    Try

      Dim types(2) As Double
      lengthWeightAges = New LengthWeightAges()

      Select Case genderType

        Case GenderTypeEnum.gtMale

          ' The child codes 3, 4, 7 and 8 select the 2-to-6 rows of the same LengthWeightAge table
          ' the infant charts read. A genderType outside the enum leaves types at 0.0.
          types(0) = TypeMale2to6LengthAge
          types(1) = TypeMale2To6WeightAge

        Case GenderTypeEnum.gtFemale

          types(0) = TypeFemale2To6LengthAge
          types(1) = TypeFemale2To6WeightAge

      End Select
      filters = New Filters()
      Dim values() As Double = {24, 72}
      hFieldMappings = WIC.Charting.Mapping.LengthWeightAgeMapping.GetMappings()
      hFieldMappings.OrderBy.Add("Type", SortDirection.Ascending)
      hFieldMappings.OrderBy.Add("AgeMonths", SortDirection.Ascending)
      filters.Add(New Filter("Type", OperatorType.IN, types), ComparerType.And)
      ' Ages from 24 to 72 months inclusive are read. The 24 to 36 month range is also covered by
      ' the infant charts already in lCharts, but it comes from different Type codes.
      filters.Add(New Filter("AgeMonths", OperatorType.GreaterThanOrEqual, 24), ComparerType.And)
      filters.Add(New Filter("AgeMonths", OperatorType.LessThanOrEqual, 72), ComparerType.And)

      mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tLengthWeightAge, _
             hFieldMappings, _
             lengthWeightAges, _
             filters, _
             False)

      ' These two charts use the child chart types, so consumers can tell them apart from the
      ' infant length/age and weight/age charts at the front of the collection.
      Dim lengthAgeChart As Chart = New Chart(Chart.ChartTypeEnum.ctChildLengthAge)
      Dim weightAgeChart As Chart = New Chart(Chart.ChartTypeEnum.ctChildWeightAge)
      AddStandardPlotSeries(lengthAgeChart)
      AddStandardPlotSeries(weightAgeChart)

      ' The routing and the mapping of the ten percentiles are the same as in the infant block.
      ' Only the one-character strings passed for each series are in a different order, which
      ' keeps each series' string distinct within the chart.
      For Each ageSeries In lengthWeightAges

        If ageSeries.Type = types(0) Then
          plotSeries = lengthAgeChart.PlotSeriesCollection
        ElseIf ageSeries.Type = types(1) Then
          plotSeries = weightAgeChart.PlotSeriesCollection
        Else
          ' An unexpected Type aborts GetChildCharts as well, and the infant charts already
          ' gathered are lost with it.
          Throw New Exception("Unknown LengthWeightAge type encountered while adding plot points.")
        End If
        plotSeries.Item(0).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile3, PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(1).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile5, PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(2).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile10, PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(3).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile25, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(4).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile50, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(5).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile75, PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(6).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile85, PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(7).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile90, PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(8).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile95, PlotPointTypeEnum.pptBaseData, "!", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(9).Add(New PlotPoint(ageSeries.AgeMonths, ageSeries.Percentile97, PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
      Next

      lCharts.Add(lengthAgeChart)
      lCharts.Add(weightAgeChart)

      lengthAgeChart = Nothing
      weightAgeChart = Nothing

    Catch anException As System.Exception

      Throw anException

    End Try

    ' get weight/length data
    Try

      Dim weightLength As WeightLength
      Dim type As Double
      Dim weightLengths As WeightLengths

      If genderType = GenderTypeEnum.gtMale Then
        type = TypeMale2To6WeightLength

      ElseIf genderType = GenderTypeEnum.gtFemale Then
        type = TypeFemaleBirthTo36WeightLength

      End If

      weightLengths = New WeightLengths()
      filters = New Filters()
      Dim range() As Double = {30, 48}
      hFieldMappings = WIC.Charting.Mapping.WeightLengthMapping.GetMappings()
      hFieldMappings.OrderBy.Add("LengthInches", SortDirection.Ascending)
      filters.Add(New Filter("Type", OperatorType.Equal, type), ComparerType.And)
      ' Lengths from 30 to 48 inches inclusive, joined by And with the single Type code.
      filters.Add(New Filter("LengthInches", OperatorType.GreaterThanOrEqual, 30), ComparerType.And)
      filters.Add(New Filter("LengthInches", OperatorType.LessThanOrEqual, 48), ComparerType.And)

      mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tWeightLength, _
             hFieldMappings, _
             weightLengths, _
             filters, _
             False)

      ' weightLengthletSeries does the same job as plotSeries elsewhere; it is simply the chart's
      ' series collection reached by index.
      Dim weightLengthletSeries As PlotSeriesCollection
      Dim weightLengthChart As Chart
      weightLengthChart = New Chart(Chart.ChartTypeEnum.ctChildWeightLength)
      AddStandardPlotSeries(weightLengthChart)
      weightLengthletSeries = weightLengthChart.PlotSeriesCollection

      ' One point per row in each of the ten series, with x as LengthInches and Percentile3 to
      ' Percentile97 in slots 0 to 9.
      For Each weightLength In weightLengths
        weightLengthletSeries.Item(0).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile3, PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        weightLengthletSeries.Item(1).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile5, PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        weightLengthletSeries.Item(2).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile10, PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        weightLengthletSeries.Item(3).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile25, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        weightLengthletSeries.Item(4).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile50, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        weightLengthletSeries.Item(5).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile75, PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        weightLengthletSeries.Item(6).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile85, PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        weightLengthletSeries.Item(7).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile90, PlotPointTypeEnum.pptBaseData, "!", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        weightLengthletSeries.Item(8).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile95, PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        weightLengthletSeries.Item(9).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile97, PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
      Next

      ' Sixth chart in the result: after the three infant charts and the child length/age and
      ' weight/age charts.
      lCharts.Add(weightLengthChart)

    Catch anException As System.Exception

      Throw anException

    End Try

    ' ADD BMI CHART
    lCharts.Add(GetBMIChart(genderType))

    ' CHILD LENGTH AGE WHO
    ' get length/age data
    Try
      ' The three WHO blocks below use the same tables, filters, chart types and scaling as the
      ' WHO section of GetInfantCharts. The child result therefore carries the same WHO curves as
      ' an infant result with WHO turned on.
      Dim lengthAge As WIC.Charting.WHOLgthAge
      Dim gender As Double

      Dim lengthAgeWHOChart As Chart = New Chart(Chart.ChartTypeEnum.ctWHOLengthAge)

      If genderType = GenderTypeEnum.gtMale Then
        gender = 1
      ElseIf genderType = GenderTypeEnum.gtFemale Then
        gender = 2
      End If

      Dim WHOLgthAges As New WHOLgthAges()
      filters = New Filters()
      Dim values() As Double = {0, 24}
      hFieldMappings = WIC.Charting.Mapping.WHOLgthAgeMapping.GetMappings()
      hFieldMappings.OrderBy.Add("AgeMos", SortDirection.Ascending)
      ' Only Sex is filtered, so the WHO length/age chart covers every stored age for that sex and
      ' is not limited to the child age range.
      filters.Add(New Filter("Sex", OperatorType.Equal, gender), ComparerType.And)

      mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tWHOLgthAge, _
        hFieldMappings, _
        WHOLgthAges, _
        filters, _
        False)
      AddStandardPlotSeries(lengthAgeWHOChart)
      'Set points for the chart
      plotSeries = lengthAgeWHOChart.PlotSeriesCollection

      ' Same conversion as the infant WHO chart: each value times 0.393700787401575, rounded to
      ' one decimal with midpoints going to even.
      For Each lengthAge In WHOLgthAges
        plotSeries.Item(0).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile2 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(1).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile5 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(2).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile10 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(3).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile25 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(4).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile50 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(5).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile75 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(6).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile85 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(7).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile90 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "!", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(8).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile95 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(9).Add(New PlotPoint(lengthAge.AgeMonths, Math.Round(lengthAge.Percentile98 * 0.393700787401575, 1), PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
      Next

      lCharts.Add(lengthAgeWHOChart)

      lengthAgeWHOChart = Nothing
    Catch anException As System.Exception
      Throw anException
    End Try

    ' CHILD WEIGHT AGE WHO
    ' get weight/age data
    Try
      Dim weightAge As WIC.Charting.WHOWtAge
      Dim gender As Double

      Dim weightAgeWHOChart As Chart = New Chart(Chart.ChartTypeEnum.ctWHOWeightAge)

      If genderType = GenderTypeEnum.gtMale Then
        gender = 1
      ElseIf genderType = GenderTypeEnum.gtFemale Then
        gender = 2
      End If

      Dim WHOWtAges As New WHOWtAges()
      filters = New Filters()
      Dim values() As Double = {0, 24}
      hFieldMappings = WIC.Charting.Mapping.WHOWtAgeMapping.GetMappings()
      hFieldMappings.OrderBy.Add("AgeMos", SortDirection.Ascending)
      ' The single Sex filter means the data depends only on genderType and not on whether the
      ' caller asked for infant or child charts.
      filters.Add(New Filter("Sex", OperatorType.Equal, gender), ComparerType.And)

      mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tWHOWtAge, _
        hFieldMappings, _
        WHOWtAges, _
        filters, _
        False)
      AddStandardPlotSeries(weightAgeWHOChart)
      'Set points for the chart
      plotSeries = weightAgeWHOChart.PlotSeriesCollection

      ' Same scaling as the infant WHO weight chart: each value times 2.20462262184878, rounded to
      ' one decimal, for example 3.3 becomes 7.3.
      For Each weightAge In WHOWtAges
        plotSeries.Item(0).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile2 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(1).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile5 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(2).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile10 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(3).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile25 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(4).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile50 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(5).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile75 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(6).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile85 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(7).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile90 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "!", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(8).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile95 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(9).Add(New PlotPoint(weightAge.AgeMonths, Math.Round(weightAge.Percentile98 * 2.20462262184878, 1), PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
      Next

      lCharts.Add(weightAgeWHOChart)

      weightAgeWHOChart = Nothing
    Catch anException As System.Exception
      Throw anException
    End Try

    ' CHILD WEIGHT LENGTH WHO
    ' get weight/length data
    Try

      Dim type As Double
      Dim weightLength As WHOWeightLength

      ' create the chart being worked with
      ' set up the chart with necessary plot series for the chart
      Dim weightLengthWHOChart As Chart = New Chart(Chart.ChartTypeEnum.ctWHOWeightLength)
      AddStandardPlotSeries(weightLengthWHOChart)

      If genderType = GenderTypeEnum.gtMale Then
        type = TypeMaleBirthTo36WeightLength

      ElseIf genderType = GenderTypeEnum.gtFemale Then
        type = TypeFemale2To6WeightLength

      End If

      Dim WHOWeightLengths As New WHOWeightLengths()

      ' filters for the query
      filters = New Filters()
      Dim range() As Double = {15, 48}
      hFieldMappings = WIC.Charting.Mapping.WHOWeightLengthMapping.GetMappings()
      hFieldMappings.OrderBy.Add("LengthInches", SortDirection.Ascending)
      ' Same 15 to 48 inch window and Type filter as the infant WHO weight-for-length chart.
      filters.Add(New Filter("Type", OperatorType.Equal, type), ComparerType.And)
      filters.Add(New Filter("LengthInches", OperatorType.GreaterThanOrEqual, 15), ComparerType.And)
      filters.Add(New Filter("LengthInches", OperatorType.LessThanOrEqual, 48), ComparerType.And)

      mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tWHOWeightLength, _
            hFieldMappings, _
            WHOWeightLengths, _
            filters, _
            False)

      'Set points for the chart
      plotSeries = weightLengthWHOChart.PlotSeriesCollection

      ' Values are plotted unscaled, with Percentile2 to Percentile98 placed in the ten standard
      ' slots.
      For Each weightLength In WHOWeightLengths
        plotSeries.Item(0).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile2, PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(1).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile5, PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(2).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile10, PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(3).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile25, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(4).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile50, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(5).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile75, PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(6).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile85, PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(7).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile90, PlotPointTypeEnum.pptBaseData, "!", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(8).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile95, PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        plotSeries.Item(9).Add(New PlotPoint(weightLength.LengthInches, weightLength.Percentile98, PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
      Next

      lCharts.Add(weightLengthWHOChart)

      weightLengthWHOChart = Nothing
    Catch anException As System.Exception
      Throw anException
    End Try

    ' Exceptions from GetInfantCharts at the top are not caught here, so a failure in any section
    ' ends the call with no partial result.
    Return lCharts

  End Function

  ''' <summary>
  ''' Returns one BMI-for-age chart for the given gender. It is used by both GetInfantCharts and
  ''' GetChildCharts, and can also be called directly.
  ''' </summary>
  Public Function GetBMIChart(ByVal genderType As GenderTypeEnum) As Chart

    ' get BMI data
    Try

      Dim genderInt As Integer
      Dim bmiChartAges As New BmiAges()
      Dim bmiAgeItem As BmiAge
      Dim filters As New Filters
      Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings
      Dim bmiChart As Chart
      Dim bmiAge As Double

      ' Rows are sorted by age in months so the ten BMI percentile curves are drawn left to right.
      mappings = WIC.Charting.Mapping.BmiAgeMapping.GetMappings()
      mappings.OrderBy.Add("Agemos", SortDirection.Ascending)
      ' Assign Gender
      filters.Add(New Filter("Sex", OperatorType.Equal, CInt(genderType)), ComparerType.And)
      ' Ages up to and including 72 months are read, joined by And with the Sex filter, which uses
      ' CInt(genderType), so 1 for male and 2 for female. Any other integer passed as the enum
      ' simply selects whatever rows carry that Sex value.
      filters.Add(New Filter("Agemos", OperatorType.LessThanOrEqual, 72), ComparerType.And)

      mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tBmiAge, _
            mappings, _
            bmiChartAges, _
            filters, _
            False)

      ' Create the new chart object with specific plot series set up.
      bmiChart = New Chart(Chart.ChartTypeEnum.ctBmiAge)
      ' AddBmiPlotSeries creates the same ten percentile series in the same order as
      ' AddStandardPlotSeries, so Item(0) to Item(9) here line up with Percentile3 to
      ' Percentile97.
      AddBmiPlotSeries(bmiChart)

      Dim lSeries As PlotSeriesCollection = bmiChart.PlotSeriesCollection
      ' Each row gives one point per series at x = AgeMonths. For example, a row at 48 months adds
      ' (48, Percentile3) to series 0 and (48, Percentile97) to series 9.
      For Each bmiAgeItem In bmiChartAges

        bmiAge = bmiAgeItem.AgeMonths
        lSeries.Item(0).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile3, PlotPointTypeEnum.pptBaseData, "_", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(1).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile5, PlotPointTypeEnum.pptBaseData, "-", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(2).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile10, PlotPointTypeEnum.pptBaseData, "|", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(3).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile25, PlotPointTypeEnum.pptBaseData, "/", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(4).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile50, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(5).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile75, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(6).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile85, PlotPointTypeEnum.pptBaseData, "\", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(7).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile90, PlotPointTypeEnum.pptBaseData, "*", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(8).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile95, PlotPointTypeEnum.pptBaseData, "'", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(9).Add(New PlotPoint(bmiAge, bmiAgeItem.Percentile97, PlotPointTypeEnum.pptBaseData, ":", 0, AdornmentLayer.AdornmentLabelEnum.alNone))

      Next

      ' The chart is returned inside the Try; a failure anywhere above is rethrown by the Catch,
      ' and no chart is returned.
      Return bmiChart


    Catch anException As System.Exception

      Throw anException

    End Try

  End Function

  ''' <summary>
  ''' Builds a Charts collection that holds exactly one pregravid weight-gain chart. chartType only
  ''' selects which Type rows are read, and the chart type is ctPregravid in every case.
  ''' </summary>
  Public Function GetPrenatalCharts( _
    ByVal chartType As PregravidChartTypeEnum) As Charts

    Dim lCharts As Charts = New Charts()

    ' get prenatal weight gain data
    Try

      Dim prenatalWeightGainItem As PrenatalWeightGainItem
      Dim filters As Filters
      Dim prenatalWeightGains As New PrenatalWeightGainList()
      filters = New Filters()
      Dim hFieldMappings As FieldMappings

      hFieldMappings = Mapping.PrenatalWeightGainMapping.GetMappings()
      ' After the Type filter only one Type remains, so in practice the rows are ordered by
      ' WeeksGestation.
      hFieldMappings.OrderBy.Add("Type", SortDirection.Ascending)
      hFieldMappings.OrderBy.Add("WeeksGestation", SortDirection.Ascending)
      ' CInt(chartType) gives 1 to 4 (Normal through Obese). Those must match the Type codes in
      ' the prenatal weight-gain table for the chart to have any points.
      filters.Add(New Filter("Type", OperatorType.Equal, CInt(chartType)), ComparerType.And)

      ' If no rows match, the chart is still returned, with its three series empty.
      mLocRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.tPrenatalWeightGain, _
       hFieldMappings, _
       prenatalWeightGains, _
       filters, _
       False)

      Dim prenatalWeightGainChart As Chart = New Chart(Chart.ChartTypeEnum.ctPregravid)
      ' AddPrenatalWeightGainPlotSeries creates the series in the order High, Recommended, Low,
      ' and the loop fills Item(0) to Item(2) in that same order.
      AddPrenatalWeightGainPlotSeries(prenatalWeightGainChart)
      Dim lSeries As PlotSeriesCollection = prenatalWeightGainChart.PlotSeriesCollection

      ' Each row gives three points at x = WeeksGestation converted with CDbl: High goes to series
      ' 0, Avg to series 1 (the one created as pstRecommended), and Low to series 2. For example,
      ' a row at week 20 adds (20, High), (20, Avg) and (20, Low).
      For Each prenatalWeightGainItem In prenatalWeightGains
        lSeries.Item(0).Add(New PlotPoint(CDbl(prenatalWeightGainItem.WeeksGestation), prenatalWeightGainItem.High, PlotPointTypeEnum.pptBaseData, "'", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(1).Add(New PlotPoint(CDbl(prenatalWeightGainItem.WeeksGestation), prenatalWeightGainItem.Avg, PlotPointTypeEnum.pptBaseData, ".", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
        lSeries.Item(2).Add(New PlotPoint(CDbl(prenatalWeightGainItem.WeeksGestation), prenatalWeightGainItem.Low, PlotPointTypeEnum.pptBaseData, ",", 0, AdornmentLayer.AdornmentLabelEnum.alNone))
      Next

      lCharts.Add(prenatalWeightGainChart)


    Catch anException As System.Exception

      Throw anException

    End Try

    ' The collection is returned even though it holds a single chart, which keeps the return type
    ' the same as the other multi-chart methods.
    Return lCharts

  End Function
  '###############################################################################
  '# Routine Name: 
  '#   AddStandardPlotSeries
  '# 
  '# Description: 
  '#   Adds 10 standard charts
  '# 
  '# Parameters: 
  '#   (in) Chart chart - chart to add them to.
  '#   
  '# Returns: 
  '#   Nothing
  '# 
  '# 09/20/06
  '#	 Creating
  '###############################################################################
  Private Sub AddStandardPlotSeries(ByVal chart As Chart)

    ' Creates ten series, 3rd through 97th percentile, and their position in the collection is
    ' what the callers rely on. GetInfantCharts and GetChildCharts fill them with Item(0) to
    ' Item(9), so inserting, removing or reordering an Add here would shift every curve into the
    ' wrong slot. The 50th percentile gets Color.Gray and the rest Color.LightGray; the third
    ' argument is False for all of them.
    Dim lSeries As PlotSeriesCollection = chart.PlotSeriesCollection
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst3rdPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst5thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst10thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst25thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst50thPercentile, Color.Gray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst75thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst85thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst90thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst95thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst97thPercentile, Color.LightGray, False))
    lSeries = Nothing

  End Sub

  '###############################################################################
  '# Routine Name: 
  '#   AddBmiPlotSeries
  '# 
  '# Description: 
  '#   adds bmi data
  '# 
  '# Parameters: 
  '#   (in) Chart chart - chart to add them to.
  '#   
  '# Returns: 
  '#   Nothing
  '# 
  '# 03/13/08 
  '#	 Creating
  '###############################################################################
  Private Sub AddBmiPlotSeries(ByVal chart As Chart)

    ' The following segment contains the lines used to add Reference Plot Lines
    ' to the BMI chart.
    Dim lSeries As PlotSeriesCollection = chart.PlotSeriesCollection
    ' Same ten percentile series in the same order as AddStandardPlotSeries, so GetBMIChart's Item
    ' indexes line up the same way. The only difference is that True is passed as the third
    ' constructor argument for each series.
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst3rdPercentile, Color.LightGray, True))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst5thPercentile, Color.LightGray, True))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst10thPercentile, Color.LightGray, True))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst25thPercentile, Color.LightGray, True))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst50thPercentile, Color.Gray, True))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst75thPercentile, Color.LightGray, True))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst85thPercentile, Color.LightGray, True))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst90thPercentile, Color.LightGray, True))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst95thPercentile, Color.LightGray, True))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst97thPercentile, Color.LightGray, True))
    lSeries = Nothing

  End Sub

  '###############################################################################
  '# Routine Name: 
  '#   AddPrenatalWeightPlotSeries
  '# 
  '# Description: 
  '#   Adds prenatal weight standard charts
  '# 
  '# Parameters: 
  '#   (in) Chart chart - chart to add them to.
  '#   
  '# Returns: 
  '#   Nothing
  '# 
  '# 9/20/06
  '#	 Creating
  '###############################################################################
  Private Sub AddPrenatalWeightPlotSeries(ByVal chart As Chart)

    ' The following segment contains the lines used to add
    ' Reference Plot Lines to the pregravid chart.
    Dim lSeries As PlotSeriesCollection = chart.PlotSeriesCollection
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst5thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst10thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst25thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst50thPercentile, Color.Gray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst75thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst90thPercentile, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pst95thPercentile, Color.LightGray, False))
    lSeries = Nothing
  End Sub

  '###############################################################################
  '# Routine Name: 
  '#   AddPrenatalWeightGainPlotSeries
  '#
  '# Description: 
  '#   Adds 3 standard charts for prenatal weight gain
  '#
  '# Parameters: 
  '#   (in) Chart chart - chart to add them to.
  '#   
  '# Returns: 
  '#   Nothing
  '# 
  '# 05/21/08
  '#	 Creating
  '###############################################################################
  Private Sub AddPrenatalWeightGainPlotSeries(ByVal chart As Chart)

    Dim lSeries As PlotSeriesCollection = chart.PlotSeriesCollection
    ' Three series whose order (High, Recommended, Low) is what GetPrenatalCharts relies on for
    ' Item(0) to Item(2). The middle series is the only one drawn in Color.Gray.
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pstHigh, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pstRecommended, Color.Gray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pstLow, Color.LightGray, False))
    lSeries = Nothing

  End Sub

  '###############################################################################
  '# Routine Name: 
  '#   AddPremiPlotSeries
  '# 
  '# Description: 
  '#   Adds premi standard charts
  '# 
  '# Parameters: 
  '#   (in) Chart chart - chart to add them to.
  '#   
  '# Returns: 
  '#   Nothing
  '# 
  '# 09/20/06
  '#	 Creating
  '###############################################################################
  Private Sub AddPremiPlotSeries(ByVal chart As Chart)

    Dim lSeries As PlotSeriesCollection = chart.PlotSeriesCollection
    ' Three series in the order mean, +2 SD, -2 SD, matched by position to the Mean, StdDevPlus2
    ' and StdDevMinus2 columns in both premi blocks of GetInfantCharts. The mean line is
    ' Color.Gray and the two bounds are Color.LightGray.
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pstMean, Color.Gray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pstStandardDeviationPlus2, Color.LightGray, False))
    lSeries.Add(New PlotSeries(PlotSeries.PlotSeriesTypeEnum.pstStandardDeviationMinus2, Color.LightGray, False))
    lSeries = Nothing

  End Sub

  ' Instantiate a LocalReferenceData object for the class to use
  Public Sub New()

    ' This instance is the one every Get method reads the cached reference tables through. Each
    ' ChartData object therefore has its own wrapper, and separate ChartData objects share no
    ' wrapper.
    mLocRefData = New Wic.LocalCache.LocalReferenceData()

  End Sub

End Class
End Namespace
