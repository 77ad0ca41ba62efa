' Holds one row of a weight-for-length reference table, keyed by a type code and a length in
' inches, with percentile values from 3 to 97 and a grid position, plus a typed collection of
' rows. InitObject attaches the WeightLengthMapping field mappings and loads them into the field
' values, then zeroes the properties; the collection indexer casts each stored element back to
' WeightLength.
Option Explicit On
Option Strict On
Imports System

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class WeightLength
    Inherits BusinessObject

#Region "Properites"

    Private mType As Integer
    Public Property Type() As Integer
        Get
            Return mType
        End Get
        Set(ByVal Value As Integer)
            mType = Value
        End Set
    End Property

    ''' <summary>
    ''' Length is held in inches as a Double, whereas the WtLength table columns are named in
    ''' centimetres; 1 inch is 2.54 cm when matching the two.
    ''' </summary>
    Private mLengthInches As Double
    Public Property LengthInches() As Double
        Get
            Return mLengthInches
        End Get
        Set(ByVal Value As Double)
            mLengthInches = Value
        End Set
    End Property

    ''' <summary>
    ''' Percentiles here run 3 to 97, a different set from the 2 to 98 of WHOLgthAge, so code
    ''' reading both cannot share one list of property names.
    ''' </summary>
    Private mPercentile3 As Double
    Public Property Percentile3() As Double
        Get
            Return mPercentile3
        End Get
        Set(ByVal Value As Double)
            mPercentile3 = Value
        End Set
    End Property

    Private mPercentile5 As Double
    Public Property Percentile5() As Double
        Get
            Return mPercentile5
        End Get
        Set(ByVal Value As Double)
            mPercentile5 = Value
        End Set
    End Property

    Private mPercentile10 As Double
    Public Property Percentile10() As Double
        Get
            Return mPercentile10
        End Get
        Set(ByVal Value As Double)
            mPercentile10 = Value
        End Set
    End Property

    Private mPercentile25 As Double
    Public Property Percentile25() As Double
        Get
            Return mPercentile25
        End Get
        Set(ByVal Value As Double)
            mPercentile25 = Value
        End Set
    End Property

    Private mPercentile50 As Double
    Public Property Percentile50() As Double
        Get
            Return mPercentile50
        End Get
        Set(ByVal Value As Double)
            mPercentile50 = Value
        End Set
    End Property

    Private mPercentile75 As Double
    Public Property Percentile75() As Double
        Get
            Return mPercentile75
        End Get
        Set(ByVal Value As Double)
            mPercentile75 = Value
        End Set
    End Property

    Private mPercentile85 As Double
    Public Property Percentile85() As Double
        Get
            Return mPercentile85
        End Get
        Set(ByVal Value As Double)
            mPercentile85 = Value
        End Set
    End Property

    Private mPercentile90 As Double
    Public Property Percentile90() As Double
        Get
            Return mPercentile90
        End Get
        Set(ByVal Value As Double)
            mPercentile90 = Value
        End Set
    End Property

    Private mPercentile95 As Double
    Public Property Percentile95() As Double
        Get
            Return mPercentile95
        End Get
        Set(ByVal Value As Double)
            mPercentile95 = Value
        End Set
    End Property

    Private mPercentile97 As Double
    Public Property Percentile97() As Double
        Get
            Return mPercentile97
        End Get
        Set(ByVal Value As Double)
            mPercentile97 = Value
        End Set
    End Property

    ''' <summary>
    ''' GridIndex is a plain stored integer; nothing in this class reads it, and InitObject resets
    ''' it to 0.
    ''' </summary>
    Private mGridIndex As Integer
    ''' <summary>
    ''' Grid Index
    ''' </summary>
    Public Property GridIndex() As Integer
        Get
            Return mGridIndex
        End Get
        Set(ByVal Value As Integer)
            mGridIndex = Value
        End Set
    End Property

#End Region

#Region " Protected Methods "

    Protected Overrides Sub InitObject()

        FieldMappings = Wic.Charting.Mapping.WeightLengthMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' LengthInches is not reset in this list, so it keeps its field value, which is 0 on a new
        ' instance; every other property listed becomes 0.
        Type = Nothing
        Percentile3 = Nothing
        Percentile5 = Nothing
        Percentile10 = Nothing
        Percentile25 = Nothing
        Percentile50 = Nothing
        Percentile75 = Nothing
        Percentile85 = Nothing
        Percentile90 = Nothing
        Percentile95 = Nothing
        Percentile97 = Nothing
        GridIndex = Nothing
    End Sub

    ''' <summary>
    ''' Verify performs no checks, so a row with Percentile3 above Percentile97 is accepted.
    ''' </summary>
    Public Overrides Sub Verify()


    End Sub

#End Region

End Class

Public Class WeightLengths
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Returns the base element cast to WeightLength; a wrong element type raises
    ''' InvalidCastException.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As WeightLength
        Get
            Return DirectCast(MyBase.Item(index), WeightLength)
        End Get
    End Property

End Class
