''' <summary>
''' The settings of one axis of a ucScatterChart: title, data range, tick and label spacing and
''' label orientation.
''' </summary>
Public Class ChartAxis
    ''' <summary>
    ''' Orientation in which the axis labels are drawn.
    ''' </summary>
    Public Enum LabelOrientationTypeEnum
        Horizontal
        Vertical
    End Enum
    Private mTitle As String
    ''' <summary>
    ''' Together with MaxDataValue, this sets the span that DataRange reports.
    ''' </summary>
    Private mMinDataValue As Double
    Private mMaxDataValue As Double
    Private mTickMarkInterval As Double
    ''' <summary>
    ''' An Integer, unlike TickMarkInterval, which is a Double.
    ''' </summary>
    Private mLabelInterval As Integer
    Private mLabelOrientation As LabelOrientationTypeEnum
    Public Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal Value As String)
            mTitle = Value
        End Set
    End Property
    Public Property MinDataValue() As Double
        Get
            Return mMinDataValue
        End Get
        Set(ByVal Value As Double)
            mMinDataValue = Value
        End Set
    End Property
    Public Property MaxDataValue() As Double
        Get
            Return mMaxDataValue
        End Get
        Set(ByVal Value As Double)
            mMaxDataValue = Value
        End Set
    End Property
    Public Property TickMarkInterval() As Double
        Get
            Return mTickMarkInterval
        End Get
        Set(ByVal Value As Double)
            mTickMarkInterval = Value
        End Set
    End Property
    Public Property LabelInterval() As Integer
        Get
            Return mLabelInterval
        End Get
        Set(ByVal Value As Integer)
            mLabelInterval = Value
        End Set
    End Property
    Public Property LabelOrientation() As LabelOrientationTypeEnum
        Get
            Return mLabelOrientation
        End Get
        Set(ByVal Value As LabelOrientationTypeEnum)
            mLabelOrientation = Value
        End Set
    End Property
    ''' <summary>
    ''' The span of the axis, MaxDataValue less MinDataValue.
    ''' </summary>
    Public ReadOnly Property DataRange() As Double
        Get
            ' For example, MinDataValue 0 and MaxDataValue 36 give 36. When MinDataValue is larger
            ' than MaxDataValue the result is negative, because neither setter puts the two values
            ' in order.
            Return mMaxDataValue - mMinDataValue
        End Get
    End Property
End Class
