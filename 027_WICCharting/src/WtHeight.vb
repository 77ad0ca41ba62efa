' Holds one record keyed by a height in centimetres and an integer gender, with three Double
' values named L, M and S, plus WtHeights, a typed collection of these records. InitObject takes
' the mappings from WtHeightMapping and loads them into FieldValues before it zeroes each
' property. The collection's indexer casts each stored item to WtHeight.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

Public Class WtHeight
    Inherits BusinessObject

    ''' <summary>
    ''' A Double, so fractional heights such as 85.5 cm can be held.
    ''' </summary>
    Private mHeightCm As Double
    Public Property HeightCm() As Double
        Get
            Return mHeightCm
        End Get
        Set(ByVal value As Double)
            mHeightCm = value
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
        ' FieldValues.Load is passed FieldMappings, so the assignment has to come first.
        FieldMappings = WIC.Charting.Mapping.WtHeightMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' All five properties are set after the load, so a fresh object reads 0 from each of them.
        HeightCm = 0.0
        Gender = 0
        L = 0.0
        M = 0.0
        S = 0.0
    End Sub

    Public Overrides Sub Verify()
    End Sub


End Class

Public Class WtHeights
    Inherits BusinessObjectCollection

    Default Public ReadOnly Property Item(ByVal index As Integer) As WtHeight
        Get
            ' CType throws InvalidCastException when the item at index is not a WtHeight, so the
            ' collection should hold WtHeight objects only.
            Return CType(MyBase.Item(index), WtHeight)
        End Get
    End Property
End Class
