' Holds one row of premature growth reference data keyed by weeks of gestation, with a mean and
' the values two standard deviations either side, plus a typed collection for lists of such rows.
' InitObject attaches the PrematureLengthWeightAgeMapping field mappings and loads the field
' values from them before zeroing every property.
Option Explicit On
Option Strict On
Imports System

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class PrematureLengthWeightAge
    Inherits BusinessObject

#Region "Properites"

    Private mWeeksGestation As Int32
    Public Property WeeksGestation() As Int32
        Get
            Return mWeeksGestation
        End Get
        Set(ByVal Value As Int32)
            mWeeksGestation = Value
        End Set
    End Property

    Private mStdDevMinus2 As Double
    Public Property StdDevMinus2() As Double
        Get
            Return mStdDevMinus2
        End Get
        Set(ByVal Value As Double)
            mStdDevMinus2 = Value
        End Set
    End Property

    Private mStdDevPlus2 As Double
    Public Property StdDevPlus2() As Double
        Get
            Return mStdDevPlus2
        End Get
        Set(ByVal Value As Double)
            mStdDevPlus2 = Value
        End Set
    End Property

    Private mMean As Double
    Public Property Mean() As Double
        Get
            Return mMean
        End Get
        Set(ByVal Value As Double)
            mMean = Value
        End Set
    End Property

    Private mType As Int32
    Public Property Type() As Int32
        Get
            Return mType
        End Get
        Set(ByVal Value As Int32)
            mType = Value
        End Set
    End Property

    Private mAgeMonths As Int32
    Public Property AgeMonths() As Int32
        Get
            Return mAgeMonths
        End Get
        Set(ByVal Value As Int32)
            mAgeMonths = Value
        End Set
    End Property

#End Region

#Region " Protected Methods "

    Protected Overrides Sub InitObject()

        FieldMappings = Wic.Charting.Mapping.PrematureLengthWeightAgeMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Assigning Nothing to an Int32 or Double property yields 0, so every value starts at zero
        ' rather than empty; a zero Mean cannot be told apart from an unset one.
        Type = Nothing
        WeeksGestation = Nothing
        Mean = Nothing
        StdDevMinus2 = Nothing
        StdDevPlus2 = Nothing
        AgeMonths = Nothing
    End Sub

    ''' <summary>
    ''' Verify is empty, so no range or consistency rule is applied to these values.
    ''' </summary>
    Public Overrides Sub Verify()


    End Sub

#End Region

End Class

Public Class PrematureLengthWeightAges
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Overloads hides the base indexer by signature; DirectCast throws InvalidCastException if the
    ''' stored element is not a PrematureLengthWeightAge.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal index As Int32) As PrematureLengthWeightAge
        Get
            Return DirectCast(MyBase.Item(index), PrematureLengthWeightAge)
        End Get
    End Property

End Class
