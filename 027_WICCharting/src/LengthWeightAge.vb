' Holds one row of age-indexed percentile values and lets a collection of such rows be read back
' with their own type. InitObject wires the object to the column list built by
' Mapping.LengthWeightAgeMapping, loads field values from that list, and then zeroes the
' properties; the collection's Item casts each stored element back to LengthWeightAge. Every
' property is a plain get/set over its private field, so nothing is checked or derived here, and
' Verify enforces no rule.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Business object that contains criteria to retrieve it.
''' </summary>
Public Class LengthWeightAge
    Inherits BusinessObject

#Region " Member Variables "
    ''' <summary>
    ''' Integer code read from the Type column; this class does not interpret its value.
    ''' </summary>
    Private mType As Integer
    ''' <summary>
    ''' Double, so a fractional age from the AgeMonths column is kept as read.
    ''' </summary>
    Private mAgeMonths As Double
    ''' <summary>
    ''' The ten percentile fields, 3 through 97 including 85, each map to a column of identical name
    ''' in LengthWeightAgeMapping.
    ''' </summary>
    Private mPercentile3 As Double
    Private mPercentile5 As Double
    Private mPercentile10 As Double
    Private mPercentile25 As Double
    Private mPercentile50 As Double
    Private mPercentile75 As Double
    Private mPercentile85 As Double
    Private mPercentile90 As Double
    Private mPercentile95 As Double
    Private mPercentile97 As Double
    ''' <summary>
    ''' Integer, unlike AgeMonths, and mapped as Int32 to the WeeksGestation column.
    ''' </summary>
    Private mWeeksGestation As Integer
#End Region

    ' All member variables must be declared as Private.
    ' All public properties must map to a private member variable.

#Region " Public Properties "
    Public Property Type() As Integer
        Get
            Return mType
        End Get
        Set(ByVal Value As Integer)
            mType = Value
        End Set
    End Property

    Public Property AgeMonths() As Double
        Get
            Return mAgeMonths
        End Get
        Set(ByVal Value As Double)
            mAgeMonths = Value
        End Set
    End Property

    Public Property Percentile3() As Double
        Get
            Return mPercentile3
        End Get
        Set(ByVal Value As Double)
            mPercentile3 = Value
        End Set
    End Property

    Public Property Percentile5() As Double
        Get
            Return mPercentile5
        End Get
        Set(ByVal Value As Double)
            mPercentile5 = Value
        End Set
    End Property

    Public Property Percentile10() As Double
        Get
            Return mPercentile10
        End Get
        Set(ByVal Value As Double)
            mPercentile10 = Value
        End Set
    End Property

    Public Property Percentile25() As Double
        Get
            Return mPercentile25
        End Get
        Set(ByVal Value As Double)
            mPercentile25 = Value
        End Set
    End Property

    Public Property Percentile50() As Double
        Get
            Return mPercentile50
        End Get
        Set(ByVal Value As Double)
            mPercentile50 = Value
        End Set
    End Property

    Public Property Percentile75() As Double
        Get
            Return mPercentile75
        End Get
        Set(ByVal Value As Double)
            mPercentile75 = Value
        End Set
    End Property

    Public Property Percentile85() As Double
        Get
            Return mPercentile85
        End Get
        Set(ByVal Value As Double)
            mPercentile85 = Value
        End Set
    End Property

    Public Property Percentile90() As Double
        Get
            Return mPercentile90
        End Get
        Set(ByVal Value As Double)
            mPercentile90 = Value
        End Set
    End Property

    Public Property Percentile95() As Double
        Get
            Return mPercentile95
        End Get
        Set(ByVal Value As Double)
            mPercentile95 = Value
        End Set
    End Property

    Public Property Percentile97() As Double
        Get
            Return mPercentile97
        End Get
        Set(ByVal Value As Double)
            mPercentile97 = Value
        End Set
    End Property

    Public Property WeeksGestation() As Integer
        Get
            Return mWeeksGestation
        End Get
        Set(ByVal Value As Integer)
            mWeeksGestation = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Mappings must be assigned before FieldValues.Load runs, because Load is handed the
    ''' FieldMappings property set on the line above.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' GetMappings builds a new list on each call, pairing the 13 properties of this class with
        ' the columns of V_LENGTHWEIGHTAGE.
        FieldMappings = Mapping.LengthWeightAgeMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' These assignments go through the property setters after the load; AgeMonths is the one
        ' mapped property not reset in this list.
        Type = 0
        Percentile3 = 0
        Percentile5 = 0
        Percentile10 = 0
        Percentile25 = 0
        Percentile50 = 0
        Percentile75 = 0
        Percentile85 = 0
        Percentile90 = 0
        Percentile95 = 0
        Percentile97 = 0
        WeeksGestation = 0
    End Sub

    ''' <summary>
    ''' Verify business rules.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class

''' <summary>
''' Business object that has collection of zero or more objects of the same type.
''' </summary>
Public Class LengthWeightAges
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows the base Item so callers get a LengthWeightAge without casting; CType throws
    ''' InvalidCastException if the stored element is of another type.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As LengthWeightAge
        Get
            ' Explicit cast is needed, because default type is BusinessObjectBase.
            Return CType(MyBase.Item(index), LengthWeightAge)
        End Get
    End Property

End Class
