''' <summary>
''' Holds the points of one chart curve as a list of PlotPoint, together with the curve's kind,
''' legend label, line colour and a GroupId. The first constructor picks the label from the
''' constants below by curve kind, and the second takes any text for a custom curve. GroupId is
''' plain state here, and PlotSeriesCollection.Add sets it to the series' position in that
''' collection. FindPlotPointUsingX looks up a point on the curve by its X value.
''' </summary>
Public Class PlotSeries
    Inherits ArrayList

    'define standard label for curves.. spaces at the beginning of the lable to have the lable appear in the front 
    'the RALRIVEL.Charting code will remove any spaces before updating the lable in the ultraWinChart
    'the only reason for the leading spaces is to make sure the Lable colleciont does not see thsese as dup on one
    Public Const CurveLabel3rd As String = "2.3rd"
    Public Const CurveLabel5th As String = "5th"
    Public Const CurveLabel10th As String = "     10th"
    Public Const CurveLabel25th As String = "25th"
    Public Const CurveLabel50th As String = "     50th"
    Public Const CurveLabel75th As String = "75th"
    Public Const CurveLabel85th As String = "85th"
    Public Const CurveLabel90th As String = "     90th"
    Public Const CurveLabel95th As String = "95th"
    Public Const CurveLabel97th As String = "97.7th"
    Public Const BMICurveLabel85th As String = "     85th"
    Public Const BMICurveLabel90th As String = "90th"
    Public Const BMICurveLabel95th As String = "     95th"
    Public Const CurveLabelMean As String = "Mean"
    Public Const CurveLabelPlus2 As String = "Plus 2"
    Public Const CurveLabelMinus2 As String = "Minus 2"
    Public Const CurveLabelHigh As String = "High"
    Public Const CurveLabelRecommended As String = "Rec."
    Public Const CurveLabelLow As String = "Low"

    ''' <summary>
    ''' Curve kinds; the first constructor gives each kind a label except pstCustom, which only the
    ''' second constructor sets.
    ''' </summary>
    Enum PlotSeriesTypeEnum
        pst3rdPercentile
        pst5thPercentile
        pst10thPercentile
        pst25thPercentile
        pst50thPercentile
        pst75thPercentile
        pst85thPercentile
        pst90thPercentile
        pst95thPercentile
        pst97thPercentile
        pstMean
        pstStandardDeviationPlus2
        pstStandardDeviationMinus2
        pstCustom
        pstHigh
        pstRecommended
        pstLow
    End Enum
    Private mType As PlotSeriesTypeEnum
    ''' <summary>
    ''' This is a Double even though PlotSeriesCollection.Add stores the series' whole-number list
    ''' position in it.
    ''' </summary>
    Private mGroupId As Double
    Private mCurveLabel As String
    Private mColor As System.Drawing.Color
    Public ReadOnly Property Type() As PlotSeriesTypeEnum
        Get
            Return mType
        End Get
    End Property
    Public Property GroupId() As Double
        Get
            Return mGroupId
        End Get
        Set(ByVal Value As Double)
            mGroupId = Value
        End Set
    End Property
    Public ReadOnly Property CurveLabel() As String
        Get
            Return mCurveLabel
        End Get
    End Property
    Public ReadOnly Property Color() As System.Drawing.Color
        Get
            Return mColor
        End Get
    End Property
    ''' <summary>
    ''' The getter casts on read, so reading an element that is not a PlotPoint throws
    ''' InvalidCastException.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As PlotPoint
        Get
            Return CType(MyBase.Item(index), PlotPoint)
        End Get
        Set(ByVal Value As PlotPoint)
            MyBase.Item(index) = Value
        End Set
    End Property
    ''' <summary>
    ''' The label is chosen from the type, and passing pstCustom here matches no case, which leaves
    ''' CurveLabel as Nothing. For example, pst90thPercentile gives "     90th" normally but "90th"
    ''' when isBMIChart is True.
    ''' </summary>
    Public Sub New(ByVal type As PlotSeriesTypeEnum, ByVal lineColor As System.Drawing.Color, Optional ByVal isBMIChart As Boolean = False)

        mType = type
        Select Case mType
            Case PlotSeriesTypeEnum.pst3rdPercentile
                mCurveLabel = CurveLabel3rd
            Case PlotSeriesTypeEnum.pst5thPercentile
                mCurveLabel = CurveLabel5th
            Case PlotSeriesTypeEnum.pst10thPercentile
                mCurveLabel = CurveLabel10th
            Case PlotSeriesTypeEnum.pst25thPercentile
                mCurveLabel = CurveLabel25th
            Case PlotSeriesTypeEnum.pst50thPercentile
                mCurveLabel = CurveLabel50th
            Case PlotSeriesTypeEnum.pst75thPercentile
                mCurveLabel = CurveLabel75th
            Case PlotSeriesTypeEnum.pst85thPercentile
                ' BMI charts move the leading spaces from the 90th label to the 85th and 95th
                ' labels, so pst85thPercentile gives "85th" normally and "     85th" for BMI.
                If isBMIChart Then
                    mCurveLabel = BMICurveLabel85th
                Else
                    mCurveLabel = CurveLabel85th
                End If
            Case PlotSeriesTypeEnum.pst90thPercentile
                If isBMIChart Then
                    mCurveLabel = BMICurveLabel90th
                Else
                    mCurveLabel = CurveLabel90th
                End If
            Case PlotSeriesTypeEnum.pst95thPercentile
                If isBMIChart Then
                    mCurveLabel = BMICurveLabel95th
                Else
                    mCurveLabel = CurveLabel95th
                End If
            Case PlotSeriesTypeEnum.pst97thPercentile
                mCurveLabel = CurveLabel97th
            Case PlotSeriesTypeEnum.pstMean
                mCurveLabel = CurveLabelMean
            Case PlotSeriesTypeEnum.pstStandardDeviationMinus2
                mCurveLabel = CurveLabelMinus2
            Case PlotSeriesTypeEnum.pstStandardDeviationPlus2
                mCurveLabel = CurveLabelPlus2
            Case PlotSeriesTypeEnum.pstHigh
                mCurveLabel = CurveLabelHigh
            Case PlotSeriesTypeEnum.pstRecommended
                mCurveLabel = CurveLabelRecommended
            Case PlotSeriesTypeEnum.pstLow
                mCurveLabel = CurveLabelLow
        End Select
        mColor = lineColor

    End Sub
    ''''<sumary>
    ''''Use to create custom curves.  Sets the type to pstCustom (13)
    ''''</sumary>
    Public Sub New(ByVal curveLabel As String, ByVal lineColor As System.Drawing.Color)

        ' The type is always pstCustom here, whatever the label, so two custom series differ only
        ' in CurveLabel and Color.
        mType = PlotSeriesTypeEnum.pstCustom
        mCurveLabel = curveLabel
        mColor = lineColor

    End Sub
    ''' <summary>
    ''' Walks the points in list order and returns the first whose X equals x exactly; since Double
    ''' equality is exact, 2.0 does not match 1.9999999. Returns Nothing when no point matches or
    ''' the series is empty.
    ''' </summary>
    Public Function FindPlotPointUsingX(ByVal x As Double) As PlotPoint
        ' For Each casts every element to PlotPoint as it reaches it, so the list must hold only
        ' points.
        For Each pt As PlotPoint In Me
            If pt.CoordinateX = x Then
                Return pt
            End If
        Next
        Return Nothing
    End Function
End Class
