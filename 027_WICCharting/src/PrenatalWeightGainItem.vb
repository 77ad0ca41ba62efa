' Holds one row of prenatal weight-gain reference data for a given week of gestation, with high,
' average and low values and a type code, plus a typed list of such rows. InitObject loads the
' field mappings from PrenatalWeightGainMapping into the field values, then zeroes each property.
Option Explicit On
Option Strict On
Imports System

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class PrenatalWeightGainItem
    Inherits BusinessObject

#Region "Properites"

    Private mWeeksGestation As Integer
    Public Property WeeksGestation() As Integer
        Get
            Return mWeeksGestation
        End Get
        Set(ByVal Value As Integer)
            mWeeksGestation = Value
        End Set
    End Property

    Private mHigh As Double
    Public Property High() As Double
        Get
            Return mHigh
        End Get
        Set(ByVal Value As Double)
            mHigh = Value
        End Set
    End Property

    Private mAvg As Double
    Public Property Avg() As Double
        Get
            Return mAvg
        End Get
        Set(ByVal Value As Double)
            mAvg = Value
        End Set
    End Property

    Private mLow As Double
    Public Property Low() As Double
        Get
            Return mLow
        End Get
        Set(ByVal Value As Double)
            mLow = Value
        End Set
    End Property


    Private mType As Integer
    Public Property Type() As Integer
        Get
            Return mType
        End Get
        Set(ByVal Value As Integer)
            mType = Value
        End Set
    End Property
#End Region

#Region "Protected Methods"

    Protected Overrides Sub InitObject()

        FieldMappings = Wic.Charting.Mapping.PrenatalWeightGainMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Assigning Nothing to these value-type properties sets them to 0, so a fresh item reads
        ' week 0 with all three bounds at 0.
        Type = Nothing
        WeeksGestation = Nothing
        High = Nothing
        Avg = Nothing
        Low = Nothing
    End Sub

    ''' <summary>
    ''' Verify checks nothing, so a row with Low above High is accepted.
    ''' </summary>
    Public Overrides Sub Verify()


    End Sub

#End Region

End Class

Public Class PrenatalWeightGainList
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Casts the base element back to PrenatalWeightGainItem; a different element type raises
    ''' InvalidCastException.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As PrenatalWeightGainItem
        Get
            Return DirectCast(MyBase.Item(index), PrenatalWeightGainItem)
        End Get
    End Property

End Class
