' Holds one record keyed by an age in months and an integer gender, with three Double values named
' L, M and S, plus WtAges, a collection that returns its items as WtAge. InitObject first gets the
' field mappings from WtAgeMapping, then loads them into FieldValues, then sets every property to
' zero. The collection's indexer casts each stored item back to WtAge.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

Public Class WtAge
    Inherits BusinessObject

    ''' <summary>
    ''' A Double, so fractional ages such as 1.5 months can be held.
    ''' </summary>
    Private mAgeMonths As Double
    Public Property AgeMonths() As Double
        Get
            Return mAgeMonths
        End Get
        Set(ByVal value As Double)
            mAgeMonths = value
        End Set
    End Property

    Private mGender As Integer
    Public Property Gender() As Integer
        Get
            Return mGender
        End Get
        Set(ByVal value As Integer)
            mGender = value
        End Set
    End Property

    Private mL As Double
    Public Property L() As Double
        Get
            Return mL
        End Get
        Set(ByVal value As Double)
            mL = value
        End Set
    End Property

    Private mM As Double
    Public Property M() As Double
        Get
            Return mM
        End Get
        Set(ByVal value As Double)
            mM = value
        End Set
    End Property

    Private mS As Double
    Public Property S() As Double
        Get
            Return mS
        End Get
        Set(ByVal value As Double)
            mS = value
        End Set
    End Property

    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load, which takes it as its argument.
        FieldMappings = WIC.Charting.Mapping.WtAgeMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Every property is set to zero after the load, so a fresh object reads 0 from all five.
        AgeMonths = 0.0
        Gender = 0
        L = 0.0
        M = 0.0
        S = 0.0
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class

Public Class WtAges
    Inherits BusinessObjectCollection

    Default Public ReadOnly Property Item(ByVal index As Integer) As WtAge
        Get
            ' CType throws InvalidCastException if the stored item is not a WtAge, so only WtAge
            ' objects should be added.
            Return CType(MyBase.Item(index), WtAge)
        End Get
    End Property
End Class
