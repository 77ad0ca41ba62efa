' Holds one weight-for-length reference row as a business object: a type code, a length in inches,
' the weight at each of ten percentiles from the 2nd to the 98th, and a grid position. InitObject
' attaches the field mapping and loads the field values before it writes the defaults. Verify
' accepts any state. The properties read and write their backing fields directly, so nothing here
' converts units or checks that the percentiles rise in order.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

Imports DRALENIA.BPDS

#End Region

Public Class WHOWeightLength
    Inherits BusinessObject

#Region " Enumerations "

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Backing fields for the public properties. The setters store whatever they are given,
    ''' including zero and negative values.
    ''' </summary>
    Private mType As Integer
    Private mLengthInches As Double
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
    ''' <summary>
    ''' GridIndex is only stored and returned here; nothing in this class reads it.
    ''' </summary>
    Private mGridIndex As Integer

#End Region

#Region " Constructors "

#End Region

#Region " Methods "

#End Region

#Region " Properties "

    ''' <summary>
    ''' Type is a plain integer code, and no allowed values are defined or checked in this class.
    ''' </summary>
    Public Property Type As Integer
        Get
            Type = mType
        End Get
        Set(ByVal Value As Integer)
            mType = value
        End Set
    End Property

    Public Property LengthInches As Double
        Get
            LengthInches = mLengthInches
        End Get
        Set(ByVal Value As Double)
            mLengthInches = value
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

    Public Property GridIndex As Integer
        Get
            GridIndex = mGridIndex
        End Get
        Set(ByVal Value As Integer)
            mGridIndex = value
        End Set
    End Property

#End Region

#Region " Overriden Methods "

    ''' <summary>
    ''' Takes its mappings from WHOWtLengthMapping, which is also the mapping the statistics
    ''' calculator orders by LengthCm when it loads its weight-for-length table. FieldMappings is
    ''' assigned first because FieldValues.Load receives it as its argument.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Fields
        Me.FieldMappings = Mapping.WHOWtLengthMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        ' - Set the default values here...
        Me.Type = 0
        Me.Percentile2 = 0
        Me.Percentile5 = 0
        Me.Percentile10 = 0
        Me.Percentile25 = 0
        Me.Percentile50 = 0
        Me.Percentile75 = 0
        Me.Percentile85 = 0
        Me.Percentile90 = 0
        Me.Percentile95 = 0
        Me.Percentile98 = 0
        Me.GridIndex = 0
    End Sub

    ''' <summary>
    ''' Empty, so any combination of values passes verification, including zeros, negatives and
    ''' percentiles out of order.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
