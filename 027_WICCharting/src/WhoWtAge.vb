' Holds one weight-for-age reference row: age in months, a sex code, the L, M and S parameters,
' and weights at ten percentiles. The statistics calculator loads these rows for one sex, sorted
' by age. It reads only AgeMonths, L, M and S, and interpolates between neighbouring rows when an
' age falls between them. InitObject loads the field mapping and field values before it writes the
' defaults, and Verify enforces nothing.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

Imports DRALENIA.BPDS

#End Region

Public Class WHOWtAge
    Inherits BusinessObject

#Region " Enumerations "

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' The age is a Double, so rows can sit at fractional months. The calculator tests it for an
    ''' exact match with the requested age before it falls back to interpolation.
    ''' </summary>
    Private mAgeMonths As Double
    ''' <summary>
    ''' The calculator selects rows with a Sex filter of 1 or 2 rather than by reading this
    ''' property.
    ''' </summary>
    Private mGender As Integer
    ''' <summary>
    ''' L, M and S are stored as Double, but the calculator narrows them to Single when it takes
    ''' them, so the z-score works at Single precision.
    ''' </summary>
    Private mL As Double
    Private mM As Double
    Private mS As Double
    Private mPercentile2 As Double
    Private mPercentile5 As Double
    Private mPercentile10 As Double
    Private mPercentile25 As Double
    Private mPercentile50 As Double
    Private mPercentile75 As Double
    Private mPercentile85 As Double
    Private mPercentile90 As Double
    Private mPercentile95 As Double
    Private mPercentile98 As Double

#End Region

#Region " Constructors "

#End Region

#Region " Methods "

#End Region

#Region " Properties "

    Public Property AgeMonths As Double
        Get
            AgeMonths = mAgeMonths
        End Get
        Set(ByVal Value As Double)
            mAgeMonths = value
        End Set
    End Property

    Public Property Gender As Integer
        Get
            Gender = mGender
        End Get
        Set(ByVal Value As Integer)
            mGender = value
        End Set
    End Property

    Public Property L As Double
        Get
            L = mL
        End Get
        Set(ByVal Value As Double)
            mL = value
        End Set
    End Property

    Public Property M As Double
        Get
            M = mM
        End Get
        Set(ByVal Value As Double)
            mM = value
        End Set
    End Property

    Public Property S As Double
        Get
            S = mS
        End Get
        Set(ByVal Value As Double)
            mS = value
        End Set
    End Property

    Public Property Percentile2 As Double
        Get
            Percentile2 = mPercentile2
        End Get
        Set(ByVal Value As Double)
            mPercentile2 = value
        End Set
    End Property

    Public Property Percentile5 As Double
        Get
            Percentile5 = mPercentile5
        End Get
        Set(ByVal Value As Double)
            mPercentile5 = value
        End Set
    End Property

    Public Property Percentile10 As Double
        Get
            Percentile10 = mPercentile10
        End Get
        Set(ByVal Value As Double)
            mPercentile10 = value
        End Set
    End Property

    Public Property Percentile25 As Double
        Get
            Percentile25 = mPercentile25
        End Get
        Set(ByVal Value As Double)
            mPercentile25 = value
        End Set
    End Property

    Public Property Percentile50 As Double
        Get
            Percentile50 = mPercentile50
        End Get
        Set(ByVal Value As Double)
            mPercentile50 = value
        End Set
    End Property

    Public Property Percentile75 As Double
        Get
            Percentile75 = mPercentile75
        End Get
        Set(ByVal Value As Double)
            mPercentile75 = value
        End Set
    End Property

    Public Property Percentile85 As Double
        Get
            Percentile85 = mPercentile85
        End Get
        Set(ByVal Value As Double)
            mPercentile85 = value
        End Set
    End Property

    Public Property Percentile90 As Double
        Get
            Percentile90 = mPercentile90
        End Get
        Set(ByVal Value As Double)
            mPercentile90 = value
        End Set
    End Property

    Public Property Percentile95 As Double
        Get
            Percentile95 = mPercentile95
        End Get
        Set(ByVal Value As Double)
            mPercentile95 = value
        End Set
    End Property

    Public Property Percentile98 As Double
        Get
            Percentile98 = mPercentile98
        End Get
        Set(ByVal Value As Double)
            mPercentile98 = value
        End Set
    End Property

#End Region

#Region " Overriden Methods "

    ''' <summary>
    ''' The mapping comes from WHOWtAgeMapping, the one the calculator orders by AgeMos when it
    ''' loads the table. It is assigned first because FieldValues.Load takes it as its argument.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Fields
        Me.FieldMappings = Mapping.WHOWtAgeMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)


        ' - Set the default values here...
        Me.AgeMonths = 0
        Me.Gender = 0
        Me.L = 0
        Me.M = 0
        Me.S = 0
        Me.Percentile2 = 0
        Me.Percentile5 = 0
        Me.Percentile10 = 0
        Me.Percentile25 = 0
        Me.Percentile50 = 0
        Me.Percentile75 = 0
        Me.Percentile90 = 0
        Me.Percentile95 = 0
        Me.Percentile98 = 0
    End Sub

    ''' <summary>
    ''' Empty, so any values pass, including a zero M or S.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
