''' <summary>
''' Holds one point to plot: its X and Y coordinates, an optional percentile, an adornment label, a
''' point type and the legend text of its series. The values are only stored here, and callers set
''' them through the properties or through the full constructor.
''' </summary>
Public Class PlotPoint
    Public Enum PositionTypeEnum
        Unknown
        Standing
        Recumbent
    End Enum
    Private mCoordinateX As Double
    Private mCoordinateY As Double
    Private mPercentile As Double
    Private mLabelId As AdornmentLayer.AdornmentLabelEnum
    Public SeriesLabelForLegend As String
    Private mType As PlotPointTypeEnum
    Public Property Type() As PlotPointTypeEnum
        Get
            Return mType
        End Get
        Set(ByVal Value As PlotPointTypeEnum)
            mType = Value
        End Set
    End Property
    Public Property CoordinateX() As Double
        Get
            Return mCoordinateX
        End Get
        Set(ByVal Value As Double)
            mCoordinateX = Value
        End Set
    End Property
    Public Property CoordinateY() As Double
        Get
            Return mCoordinateY
        End Get
        Set(ByVal Value As Double)
            mCoordinateY = Value
        End Set
    End Property
    Public Property Percentile() As Double
        Get
            Return mPercentile
        End Get
        Set(ByVal Value As Double)
            mPercentile = Value
        End Set
    End Property
    Public Property LabelId() As AdornmentLayer.AdornmentLabelEnum
        Get
            Return mLabelId
        End Get
        Set(ByVal Value As AdornmentLayer.AdornmentLabelEnum)
            mLabelId = Value
        End Set
    End Property
    ''' <summary>
    ''' Leaves both coordinates and the percentile at 0 and the legend text unset, for callers that
    ''' fill in the properties afterwards.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Sub New(ByVal x As Double, ByVal y As Double, ByVal ppt As PlotPointTypeEnum, ByVal SeriesLabel As String, Optional ByVal percentile As Double = Nothing, Optional ByVal label As AdornmentLayer.AdornmentLabelEnum = AdornmentLayer.AdornmentLabelEnum.alNone)
        CoordinateX = x
        CoordinateY = y
        ' The percentile defaults to Nothing, which for a Double is 0, so a point built without
        ' one reports 0; LabelId defaults to alNone.
        Me.Percentile = percentile
        LabelId = label
        Type = ppt
        SeriesLabelForLegend = SeriesLabel
    End Sub
End Class
