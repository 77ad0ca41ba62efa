''' <summary>
''' One reference chart: its type and the curves (PlotSeries) drawn on it.
''' </summary>
Public Class Chart
    ''' <summary>
    ''' The enum value picks which reference chart the instance stands for; the members carry no
    ''' explicit numbers, so they count up from 0 in the order listed.
    ''' </summary>
    Public Enum ChartTypeEnum
        ctInfantLengthAge
        ctInfantWeightAge
        ctInfantWeightLength
        ctPremiLengthGestation
        ctPremiWeightGestation
        ctPremiLengthAge
        ctPremiWeightAge
        ctChildLengthAge
        ctChildWeightAge
        ctChildWeightLength
        ctBmiAge
        ctPregravid
        ctWHOLengthAge
        ctWHOWeightAge
        ctWHOWeightLength
    End Enum
    Private mChartType As ChartTypeEnum
    ''' <summary>
    ''' Created with the chart and never replaced; the read-only property hands out this same
    ''' collection, so callers add their series to it.
    ''' </summary>
    Private mPlotSeriesCollection As New PlotSeriesCollection
    Public ReadOnly Property ChartType() As ChartTypeEnum
        Get
            Return mChartType
        End Get
    End Property
    Public ReadOnly Property PlotSeriesCollection() As PlotSeriesCollection
        Get
            Return mPlotSeriesCollection
        End Get
    End Property
    ''' <summary>
    ''' The chart type can only be given here; ChartType has no setter.
    ''' </summary>
    Public Sub New(ByVal chartType As ChartTypeEnum)
        mChartType = chartType
    End Sub
End Class
