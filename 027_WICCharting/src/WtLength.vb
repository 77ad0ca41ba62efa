' Holds one record keyed by a length in centimetres and an integer gender, with three Double
' values named L, M and S, plus WtLengths, a typed collection of these records. InitObject takes
' the mappings from WtLengthMapping and loads them into FieldValues, then zeroes each property.
' The collection's indexer casts each stored item to WtLength.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

Public Class WtLength
    Inherits BusinessObject

    Private mLengthCm As Double
    ''' <summary>
    ''' Callers read and write the stored length through the property named HeightCm, because it is
    ''' backed by mLengthCm.
    ''' </summary>
    Public Property HeightCm() As Double
        Get
            Return mLengthCm
        End Get
        Set(ByVal value As Double)
            mLengthCm = value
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
        ' FieldValues.Load takes FieldMappings as its argument, so the assignment must come first.
        FieldMappings = WIC.Charting.Mapping.WtLengthMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Setting HeightCm resets mLengthCm, so after this a fresh object reads 0 from all five
        ' properties.
        HeightCm = 0.0
        Gender = 0
        L = 0.0
        M = 0.0
        S = 0.0
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class

Public Class WtLengths
    Inherits BusinessObjectCollection

    Default Public ReadOnly Property Item(ByVal index As Integer) As WtLength
        Get
            ' CType throws InvalidCastException when the item at index is not a WtLength, so only
            ' WtLength objects should be added.
            Return CType(MyBase.Item(index), WtLength)
        End Get
    End Property
End Class
