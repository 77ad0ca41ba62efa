''' <summary>
''' A chart layer kept in the chart's Layer table under its LayerID: the table of details it shows
''' (when ShowDetails is set) and the percentile range of the chart it adorns.
''' </summary>
Public Class AdornmentLayer
    Public Enum AdornmentLabelEnum
        alNone = 0
        Percentile = 1
    End Enum
    Private mData As DataTable
    Private mShowDetails As Boolean
    Private mLayerID As String
    Private mMinPercentile As Double
    Private mMaxPercentile As Double
    Private mVisible As Boolean
    Public Property ShowDetails() As Boolean
        Get
            Return mShowDetails
        End Get
        Set(ByVal Value As Boolean)
            mShowDetails = Value
        End Set
    End Property
    Public Property LayerID() As String
        Get
            Return mLayerID
        End Get
        Set(ByVal Value As String)
            mLayerID = Value
        End Set
    End Property
    Public Property MinPercentile() As Double
        Get
            Return mMinPercentile
        End Get
        Set(ByVal Value As Double)
            mMinPercentile = Value
        End Set
    End Property
    Public Property MaxPercentile() As Double
        Get
            Return mMaxPercentile
        End Get
        Set(ByVal Value As Double)
            mMaxPercentile = Value
        End Set
    End Property
    Public Property Visible() As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal Value As Boolean)
            mVisible = Value
        End Set
    End Property
    Public Sub New(ByVal data As DataTable)
        mData = data
    End Sub
End Class
