' Holds one row of a length-for-age reference table keyed by age in months and gender: the L, M
' and S parameters and stored values at percentiles from 2 to 98, plus a typed collection of rows.
' InitObject attaches the WHOLgthAgeMapping field mappings and loads them into the field values
' before clearing the properties, and the collection indexer casts each element back to this type.
Option Explicit On
Option Strict On
Imports System

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class WHOLgthAge
    Inherits BusinessObject

#Region "Properites"

    ''' <summary>
    ''' Age is a Double, unlike the Int32 month fields of the other reference rows, so fractional
    ''' months such as 0.5 can be stored.
    ''' </summary>
    Private mAgeMonths As Double
    Public Property AgeMonths() As Double
        Get
            Return mAgeMonths
        End Get
        Set(ByVal Value As Double)
            mAgeMonths = Value
        End Set
    End Property

    Private mGender As Integer
    Public Property Gender() As Integer
        Get
            Return mGender
        End Get
        Set(ByVal Value As Integer)
            mGender = Value
        End Set
    End Property

    ''' <summary>
    ''' L, M and S are kept as separate Double properties; this class only stores them and computes
    ''' nothing from them.
    ''' </summary>
    Private mL As Double
    Public Property L() As Double
        Get
            Return mL
        End Get
        Set(ByVal Value As Double)
            mL = Value
        End Set
    End Property

    Private mM As Double
    Public Property M() As Double
        Get
            Return mM
        End Get
        Set(ByVal Value As Double)
            mM = Value
        End Set
    End Property

    Private mS As Double
    Public Property S() As Double
        Get
            Return mS
        End Get
        Set(ByVal Value As Double)
            mS = Value
        End Set
    End Property

    ''' <summary>
    ''' Percentile properties are plain stored values, set from data rather than derived from L, M
    ''' and S here.
    ''' </summary>
    Private mPercentile2 As Double
    Public Property Percentile2() As Double
        Get
            Return mPercentile2
        End Get
        Set(ByVal Value As Double)
            mPercentile2 = Value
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

    Private mPercentile98 As Double
    Public Property Percentile98() As Double
        Get
            Return mPercentile98
        End Get
        Set(ByVal Value As Double)
            mPercentile98 = Value
        End Set
    End Property

#End Region

#Region " Protected Methods "

    Protected Overrides Sub InitObject()

        FieldMappings = Wic.Charting.Mapping.WHOLgthAgeMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Nothing on a Double or Integer property gives 0, so AgeMonths 0 and Gender 0 become the
        ' starting key.
        AgeMonths = Nothing
        Gender = Nothing
        L = Nothing
        M = Nothing
        S = Nothing
        Percentile2 = Nothing
        Percentile5 = Nothing
        Percentile10 = Nothing
        Percentile25 = Nothing
        Percentile50 = Nothing
        Percentile75 = Nothing
        ' Percentile85 is not in this list, so it keeps whatever value its field already held, 0
        ' on a new instance.
        Percentile90 = Nothing
        Percentile95 = Nothing
        Percentile98 = Nothing
    End Sub

    ''' <summary>
    ''' Verify is empty, so percentiles that are out of order pass unchecked.
    ''' </summary>
    Public Overrides Sub Verify()


    End Sub

#End Region

End Class

Public Class WHOLgthAges
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' DirectCast fails with InvalidCastException when an element is not a WHOLgthAge; the index is
    ''' passed to the base unchanged.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As WHOLgthAge
        Get
            Return DirectCast(MyBase.Item(index), WHOLgthAge)
        End Get
    End Property

End Class
